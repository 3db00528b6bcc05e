Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' The staff record: one tab per part (identification, professional, fiscal, curriculum, service time, absences,
''' payslips, data-update requests) read through PessoalService.LeDadosFuncionarioIdentificacao and saved together by
''' btnGravar through PessoalService.GravaPessoal; the school-wide tabs (career progression, validator, transfers)
''' sit beside them.
''' </summary>
Public Class TabsPessoal
    Inherits UserControlWithAnoLectivo

    ''' <summary>The record was saved (a new one now has its key).</summary>
    Public Event GravouFicha(IDFuncionario As Integer)
    ''' <summary>A copy of the record in the other category was made, or the category switched: the staff list changed.</summary>
    Public Event ListaPessoalMudou()

    ''' <summary>
    ''' The pages appear in the order the constructor adds them. PopulateForm then decides which of
    ''' them are visible for the record being shown.
    ''' </summary>
    Friend WithEvents TabControl1 As New TabControl With {.Dock = DockStyle.Fill}
    ''' <summary>
    ''' The button turns red when any of the four tabs handled by ColocaBotaoGravarVermelho reports
    ''' a change. Every PopulateForm resets it to the system colour, so red means there are changes
    ''' since the record was last read.
    ''' </summary>
    Friend WithEvents btnGravar As New Button With {.Text = "Gravar", .Dock = DockStyle.Top}
    Friend WithEvents TabPIdentificacao As New TabPage With {.Text = "Identificação"}
    Friend WithEvents TabPProfissional As New TabPage With {.Text = "Profissional"}
    Friend WithEvents TabPFiscal As New TabPage With {.Text = "Fiscal"}
    Friend WithEvents TabPCurriculo As New TabPage With {.Text = "Currículo"}
    Friend WithEvents TabPTempoServico As New TabPage With {.Text = "Registo Biográfico"}
    Friend WithEvents TabPFaltas As New TabPage With {.Text = "Faltas"}
    Friend WithEvents TabPAbonos As New TabPage With {.Text = "Abonos"}
    Friend WithEvents TabPAtualizacaoDados As New TabPage With {.Text = "Atualização de Dados"}
    ''' <summary>
    ''' TabPHoraioD and TabPHorarioND have the same caption. Only TabPHorarioND gets a control in
    ''' the constructor, and PopulateForm always sets TabPHoraioD to hidden.
    ''' </summary>
    Friend WithEvents TabPHoraioD As New TabPage With {.Text = "Horário"}
    Friend WithEvents TabPHorarioND As New TabPage With {.Text = "Horário"}
    Friend WithEvents TabPDocumentos As New TabPage With {.Text = "Documentos"}
    Friend WithEvents TabPProgCarreira As New TabPage With {.Text = "Progressão na Carreira"}
    Friend WithEvents TabValidacao As New TabPage With {.Text = "Validador"}
    Friend WithEvents TabPTransferenciaPessoal As New TabPage With {.Text = "Transferência"}
    Friend WithEvents TabPTransferenciaDocenteIGEFE As New TabPage With {.Text = "Transferência IGEFE"}

    Friend WithEvents TabDadosPessoais1 As New TabDadosPessoais With {.Dock = DockStyle.Fill}
    Friend WithEvents TabDadosProfissionais As New TabDadosProfissionais With {.Dock = DockStyle.Fill}
    Friend WithEvents TabFiscal1 As New TabFiscal With {.Dock = DockStyle.Fill}
    Friend WithEvents TabCurriculo As New TabCurriculo With {.Dock = DockStyle.Fill}
    Friend WithEvents TabTempoServico As New TabTempoServico With {.Dock = DockStyle.Fill}
    ''' <summary>
    ''' The three register controls are stacked here, each filling the panel. PopulateForm's three
    ''' visibility conditions (teacher on services side, teacher on own record, non-teacher) exclude
    ''' each other, so exactly one of them is visible.
    ''' </summary>
    Friend WithEvents PAFaltas As New Panel With {.Dock = DockStyle.Fill}
    Friend WithEvents TabRegistoDocente1 As New TabRegistoDocente With {.Name = "TabRegistoDocente1", .Dock = DockStyle.Fill}
    Friend WithEvents TabRegistoNaoDocente1 As New TabRegistoNaoDocente With {.Name = "TabRegistoNaoDocente1", .Dock = DockStyle.Fill}
    Friend WithEvents TabRegistoDocente_SoMarcacao1 As New TabRegistoDocente_SoMarcacao With {.Name = "TabRegistoDocente_SoMarcacao1", .Dock = DockStyle.Fill}
    Friend WithEvents TabAbonosVencimento1 As New TabAbonosVencimento With {.Dock = DockStyle.Fill}
    Friend WithEvents TabAtualizacaoDados1 As New TabAtualizacaoDados With {.Dock = DockStyle.Fill}
    Friend WithEvents TabProgCarreira1 As New TabProgCarreira With {.Dock = DockStyle.Fill}
    Friend WithEvents MenuValidacaoPessoal1 As New MenuValidacaoPessoal With {.Dock = DockStyle.Fill}
    Friend WithEvents TabDocumentos1 As New TabDocumentos With {.Dock = DockStyle.Fill}
    Friend WithEvents MenuHorarioPessoalNaoDocente1 As New MenuHorarioPessoalNaoDocente With {.Dock = DockStyle.Fill}
    ''' <summary>
    ''' The transfer page lays its controls out by Top offsets: the buttons at 0 and 30, the grid at
    ''' 60 (110 high, ending at 170), and the comparison control at 180, below the grid.
    ''' </summary>
    Friend WithEvents btEnviarProcessos As New Button With {.Text = "Enviar processos para outra escola", .Width = 260}
    Friend WithEvents btPedirProcesso As New Button With {.Text = "Pedir processo a outra escola", .Width = 260, .Top = 30}
    ''' <summary>
    ''' Each row's Tag holds the PK of a received transfer. FillDGRecebidos sets it and
    ''' DGRecebidos_CellDoubleClick reads it back.
    ''' </summary>
    Friend WithEvents DGRecebidos As New DataGridView With {.Name = "DGRecebidos", .Top = 60, .Size = New System.Drawing.Size(900, 110), .ReadOnly = True, .AllowUserToAddRows = False,
                                                          .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
    ''' <summary>
    ''' A new instance is created for each double-clicked row. Because the field is WithEvents,
    ''' assigning it moves the GravouDados handler to the new instance, and assigning Nothing
    ''' detaches it.
    ''' </summary>
    Friend WithEvents CtrTransf As ctrAtualizaDados_Transf

    Private ReadOnly ServicoPessoal As New PessoalService
    ''' <summary>
    ''' 0 means a record not yet saved. PopulateForm sets it, and the category-switch and
    ''' data-update handlers reuse it to read the record again.
    ''' </summary>
    Private _IDFuncionario As Integer
    Private _Docente As Boolean
    ''' <summary>
    ''' Kept from the last read, so that a category switch on a new record can pass the same
    ''' _DtoMaterialEscola to the professional tab without reading again.
    ''' </summary>
    Private _Ficha As DTOLeFuncionario

    Public Sub New()
        TabPIdentificacao.Controls.Add(TabDadosPessoais1)
        TabPProfissional.Controls.Add(TabDadosProfissionais)
        TabPFiscal.Controls.Add(TabFiscal1)
        TabPCurriculo.Controls.Add(TabCurriculo)
        TabPTempoServico.Controls.Add(TabTempoServico)
        PAFaltas.Controls.AddRange(New System.Windows.Forms.Control() {TabRegistoDocente1, TabRegistoNaoDocente1, TabRegistoDocente_SoMarcacao1})
        TabPFaltas.Controls.Add(PAFaltas)
        TabPAbonos.Controls.Add(TabAbonosVencimento1)
        TabPAtualizacaoDados.Controls.Add(TabAtualizacaoDados1)
        TabPDocumentos.Controls.Add(TabDocumentos1)
        TabPHorarioND.Controls.Add(MenuHorarioPessoalNaoDocente1)
        TabPProgCarreira.Controls.Add(TabProgCarreira1)
        TabValidacao.Controls.Add(MenuValidacaoPessoal1)
        DGRecebidos.Columns.Add("Escola", "Processos recebidos de")
        DGRecebidos.Columns.Add("Nome", "Nome")
        DGRecebidos.Columns.Add("Observacoes", "Observações")
        DGRecebidos.Columns.Add("Data", "Data")
        TabPTransferenciaPessoal.Controls.AddRange(New System.Windows.Forms.Control() {btEnviarProcessos, btPedirProcesso, DGRecebidos})
        ' Each page already holds its content control before it goes into TabControl1.
        TabControl1.TabPages.AddRange(New TabPage() {TabPIdentificacao, TabPProfissional, TabPFiscal, TabPCurriculo, TabPTempoServico, TabPFaltas,
                                                     TabPAbonos, TabPAtualizacaoDados, TabPDocumentos, TabPHorarioND, TabPHoraioD, TabPProgCarreira, TabValidacao,
                                                     TabPTransferenciaPessoal, TabPTransferenciaDocenteIGEFE})
        Controls.Add(TabControl1)
        Controls.Add(btnGravar)
    End Sub

    ''' <summary>
    ''' Reads the record (0: a new one) and fills every tab. PeloProprio: the staff member's own record, where changes
    ''' go as data-update requests and the school-wide tabs are hidden.
    ''' </summary>
    Public Sub PopulateForm(IDFuncionario As Integer, PeloProprio As Boolean)
        _IDFuncionario = IDFuncionario
        ' The record is read for the inherited AnoCivil, which the caller must set before calling.
        ' With IDFuncionario 0 the returned parts are used as an empty record.
        _Ficha = ServicoPessoal.LeDadosFuncionarioIdentificacao(IDFuncionario, AnoCivil)
        Dim ident = _Ficha.DTO_DadosFuncIdentificacao
        ' Only "S", after trimming spaces, makes a teacher. Any other value, including an empty
        ' one, is treated as non-teaching staff.
        _Docente = Trim(ident.Docente) = "S"
        Dim sit = _Ficha.DTO_DadosFuncSitProfissional

        TabDadosPessoais1.Identificacao = ident
        TabDadosPessoais1.PopulateForm(IDFuncionario)

        TabDadosProfissionais.CessacaoFuncoes = _Ficha.DTO_DadosFuncCessacaoFuncoes
        TabDadosProfissionais.DadosIRS = sit
        TabDadosProfissionais.DadosAtiv = _Ficha.DTO_DadosFuncActivProfissional
        TabDadosProfissionais.PopulateForm(IDFuncionario, _Docente, _Ficha._DtoMaterialEscola, Nothing)

        TabFiscal1.DadosBancarios = _Ficha.DTO_DadosFuncFiscaisBancarios
        TabFiscal1.dadosSubsidioFamiliar = _Ficha.DTO_DadosFuncSubFamiliar
        TabFiscal1.PopulateForm(IDFuncionario, ident.NumProc, ident.Nome)

        TabCurriculo.PopulateForm(IDFuncionario, _Docente, _Ficha.DTO_DadosFuncActivProfissional, Nothing, sit.FK_CategoriaProfissional)
        ' The list of pay steps is read for this person and the professional category in the
        ' record just loaded.
        TabTempoServico.PopulateForm(IDFuncionario, _Docente, _Ficha._DTOPessoalTempoServRecuperacao, sit.FK_Vinculo,
                                     ServicoPessoal.DaListaEscaloesPessoalExistente(IDFuncionario, sit.FK_CategoriaProfissional),
                                     sit.FK_CategoriaProfissional, Nothing)

        ' A teacher's own record only makes notices (TabRegistoDocente_SoMarcacao); the services' record registers and rules too.
        TabRegistoDocente1.Visible = _Docente AndAlso Not PeloProprio
        TabRegistoDocente_SoMarcacao1.Visible = _Docente AndAlso PeloProprio
        TabRegistoNaoDocente1.Visible = Not _Docente
        ' The registers, allowances, data updates, documents and schedule are loaded only for a
        ' saved record. For a new one their pages are hidden just below.
        If IDFuncionario <> 0 Then
            If _Docente AndAlso PeloProprio Then
                TabRegistoDocente_SoMarcacao1.Anolectivo = Anolectivo
                TabRegistoDocente_SoMarcacao1.PK_Pessoal = IDFuncionario
                TabRegistoDocente_SoMarcacao1.PopulateForm(ident.NumProc, ident.Nome, ident.FK_FuncionarioResponsavel)
            ElseIf _Docente Then
                TabRegistoDocente1.Anolectivo = Anolectivo
                TabRegistoDocente1.PK_Pessoal = IDFuncionario
                TabRegistoDocente1.PopulateForm(ident.NumProc, ident.Nome, ident.FK_FuncionarioResponsavel)
            Else
                TabRegistoNaoDocente1.AnoCivil = AnoCivil
                TabRegistoNaoDocente1.Anolectivo = Anolectivo
                TabRegistoNaoDocente1.PK_Pessoal = IDFuncionario
                TabRegistoNaoDocente1.PopulateForm(ident.NumProc, ident.Nome, ident.FK_FuncionarioResponsavel)
            End If
            TabAbonosVencimento1.fkPessoal = IDFuncionario
            TabAbonosVencimento1.PopulateForm(_Docente)
            TabAtualizacaoDados1.PopulateForm(IDFuncionario, ident, _Ficha.DTO_DadosFuncFiscaisBancarios, _Ficha.DTO_DadosFuncSubFamiliar,
                                              _Ficha.DTO_DadosFuncActivProfissional, PeloProprio)
            ' The documents tab is keyed by the tax number, not by the staff key.
            TabDocumentos1.PopulateForm(_Ficha.DTO_DadosFuncFiscaisBancarios.NumContribuinte)
            MenuHorarioPessoalNaoDocente1.PopulateForm(IDFuncionario)
        End If

        ' A new record has only its own tabs; the staff member's own record changes through requests.
        For Each t In {TabPFaltas, TabPAbonos, TabPAtualizacaoDados, TabPDocumentos}
            t.Visible = IDFuncionario <> 0
        Next
        ' The schedule page shows only for a saved non-teaching record.
        TabPHorarioND.Visible = IDFuncionario <> 0 AndAlso Not _Docente
        TabPHoraioD.Visible = False
        ' The schedule is editable on the staff member's own record and read-only on the services'
        ' view.
        MenuHorarioPessoalNaoDocente1.SetReadOnly(Not PeloProprio)
        For Each t In {TabPProgCarreira, TabValidacao, TabPTransferenciaPessoal}
            t.Visible = Not PeloProprio
        Next
        ' The teachers' IGEFE transfer page has nothing in the program to show (the municipal portal hides it too).
        TabPTransferenciaDocenteIGEFE.Visible = False
        ' The school-wide tabs are loaded only on the services' view, matching their visibility
        ' above.
        If Not PeloProprio Then
            TabProgCarreira1.PopulateForm()
            MenuValidacaoPessoal1.PopulateForm()
            FillDGRecebidos()
        End If
        btnGravar.Visible = Not PeloProprio
        btnGravar.BackColor = System.Drawing.SystemColors.Control
    End Sub

    ''' <summary>
    ''' Gathers every tab's part and saves the record; a tab that refuses its data (and says why) stops the save. The
    ''' record is then read back.
    ''' </summary>
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Fiscal data is gathered first because the identification save needs its tax number. Each
        ' step that returns Nothing stops here, before GravaPessoal is called.
        Dim fiscal = TabFiscal1.DevolveDadosBancarios()
        If fiscal Is Nothing Then Exit Sub
        Dim ident = TabDadosPessoais1.SaveDadosPessoais(fiscal.NumContribuinte)
        If ident Is Nothing Then Exit Sub
        Dim prof = TabDadosProfissionais
        ' The IRS data and the pay steps both come from the same sub-control of the professional
        ' tab.
        Dim sit = prof.DadosIrsPosicaoRemuneratoria1.SaveDadosIRS()
        If sit Is Nothing Then Exit Sub
        Dim escaloes = prof.DadosIrsPosicaoRemuneratoria1.GuardaEscaloes(True)
        If escaloes Is Nothing Then Exit Sub
        Dim cessacao = prof.SaveCessacao()
        If cessacao Is Nothing Then Exit Sub
        Dim material = prof.SaveEscolaDigital()
        If material Is Nothing Then Exit Sub
        Dim ativ = prof.DadosHorario1.SaveDadosHorario()
        If ativ Is Nothing Then Exit Sub
        ' This call receives the activity object before it is passed to GravaPessoal.
        TabCurriculo.GuardarRegistoCriminal(ativ)

        ' The remaining parts are gathered inline with no Nothing check. The returned id is the
        ' record's key, which is new for a record saved for the first time.
        Dim id = ServicoPessoal.GravaPessoal(ident, prof.DadosHabilitacoesProfissionalizacao2.HabilitacoesAcademicas,
                                             prof.DadosHabilitacoesProfissionalizacao2.HabilitacoesProfissionais, sit, escaloes, ativ,
                                             TabCurriculo.GuardarCargo(), fiscal, TabFiscal1.SaveDesconto(), cessacao,
                                             TabTempoServico.SaveTempoServico(), TabCurriculo.GuardaAccaoFormacao(), TabFiscal1.SaveDescendente(),
                                             TabFiscal1.DevolveDadosSubsidoFamiliar(), material, UserHelper.LogUtilizadorIP, Nothing,
                                             TabTempoServico.SaveTempoServicoRecupercao(), Nothing)
        ' The record is read back on the services' view, which also resets the button colour,
        ' before the host is told the key.
        PopulateForm(id, False)
        RaiseEvent GravouFicha(id)
    End Sub

    Private Sub ColocaBotaoGravarVermelho() Handles TabDadosProfissionais.ColocaBotaoGravarVermelho, TabFiscal1.ColocaBotaoGravarVermelho,
                                                    TabCurriculo.ColocaBotaoGravarVermelho, TabTempoServico.ColocaBotaoGravarVermelho
        btnGravar.BackColor = System.Drawing.Color.Red
    End Sub

    ''' <summary>The category switched: the record is read again in its new category (a new record's professional tab takes the one chosen).</summary>
    Private Sub TabDadosPessoais1_MudouComboBoxDocente(Docente As Boolean) Handles TabDadosPessoais1.MudouComboBoxDocente
        ' A new record is not read again. Only the professional tab is rebuilt for the chosen
        ' category, and the staff list is not signalled.
        If _IDFuncionario = 0 Then
            _Docente = Docente
            TabDadosProfissionais.PopulateForm(0, Docente, _Ficha._DtoMaterialEscola, Nothing)
            Exit Sub
        End If
        ' A saved record is read again in full on the services' view, and then the host is told
        ' that the list changed.
        PopulateForm(_IDFuncionario, False)
        RaiseEvent ListaPessoalMudou()
    End Sub

    ''' <summary>A data-update request was accepted or refused: the record shows what it now holds.</summary>
    Private Sub TabAtualizacaoDados1_PedidoTratado() Handles TabAtualizacaoDados1.PedidoTratado
        ' The record is always reopened on the services' view, whatever view was showing before.
        PopulateForm(_IDFuncionario, False)
    End Sub

    Private Sub TabDadosPessoais1_CopiouFichaDocenteNDocente() Handles TabDadosPessoais1.CopiouFichaDocenteNDocente
        RaiseEvent ListaPessoalMudou()
    End Sub

    Private Sub btEnviarProcessos_Click(sender As Object, e As EventArgs) Handles btEnviarProcessos.Click
        Dim j As New JEnviarProcessos
        j.PopulateForm()
        j.ShowDialog()
    End Sub

    ''' <summary>The records other schools sent to this one, waiting to be taken in.</summary>
    Private Sub FillDGRecebidos()
        ' The grid is cleared and rebuilt from the transfers received for this school's code.
        ' Rows.Add returns the new row's index, which is used to set the Tag.
        DGRecebidos.Rows.Clear()
        For Each r As DataRow In New TransferenciaDePessoal().GetTransferenciasRecebidas(UserHelper.EscolaCodigoEscolaMISI).Rows
            DGRecebidos.Rows(DGRecebidos.Rows.Add(r("NomeEscolaOrigem").ToString, r("Nome").ToString, r("Observacoes").ToString, CDate(r("Data")).ToString("dd-MM-yyyy"))).Tag = r("PK")
        Next
    End Sub

    ''' <summary>A received record opens compared with this school's record of the person (none: a new one), to be taken in.</summary>
    Private Sub DGRecebidos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGRecebidos.CellDoubleClick
        ' A double-click on the header row gives index -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim pedido = CInt(DGRecebidos.Rows(e.RowIndex).Tag)
        Dim sTransf As New TransferenciaDePessoal
        Dim recebido = sTransf.LeProcessoRecebido(pedido)
        ' Only one comparison control is shown at a time, so the previous one is removed before a
        ' new one is built.
        If CtrTransf IsNot Nothing Then TabPTransferenciaPessoal.Controls.Remove(CtrTransf)
        CtrTransf = New ctrAtualizaDados_Transf With {.Name = "CtrTransf", .Top = 180, .Size = New System.Drawing.Size(960, 600), .AnoCivil = AnoCivil, .Anolectivo = Anolectivo}
        TabPTransferenciaPessoal.Controls.Add(CtrTransf)
        ' The received process is compared with this school's current record of the person, found
        ' from the import flag and the second item of the received pair.
        CtrTransf.PopulateForm(pedido, sTransf.DaPessoalAtualTransferido(recebido.Item1._ImportarRegisto, recebido.Item2), recebido.Item1, False, False)
    End Sub

    ''' <summary>
    ''' Whatever the outcome, the control is removed, the received list is read again and the host
    ''' is told that the staff list changed.
    ''' </summary>
    Private Sub CtrTransf_GravouDados(PedidoAceite As Boolean) Handles CtrTransf.GravouDados
        TabPTransferenciaPessoal.Controls.Remove(CtrTransf)
        CtrTransf = Nothing
        FillDGRecebidos()
        RaiseEvent ListaPessoalMudou()
    End Sub

    Private Sub btPedirProcesso_Click(sender As Object, e As EventArgs) Handles btPedirProcesso.Click
        Dim j As New JPedirProcesso
        j.PopulateForm()
        j.ShowDialog()
    End Sub

End Class
