' Loads an incoming personnel-transfer request and shows it next to the employee's current data,
' marking every field that differs. PopulateForm deserializes each section of the request from XML
' into the control's lists and clears most primary keys. It fills the combo boxes and then runs
' one Trata routine per section. Each routine reads from those lists, from _Pes and from
' _dtoAtual. TrataIdentificacao shows how a section works: it puts each incoming value in its
' control and passes the current value to an AplicaEstilo helper wherever the two differ. The
' combos must be filled before the Trata routines run, and the Inicio flag is switched around
' them.
Option Strict On
Option Explicit On

Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarServices.Tempos
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALPESSOAL
Imports InovarDal.DALIMAGENS
Imports InovarMais.Core.Extensions
Imports InovarServices
Partial Public Class ctrAtualizaDados_Transf

    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Entry point of the control. It must run before anything reads _Pes, _dtoAtual or the record
    ''' lists, because every one of them is filled here. PKPessoalAtual selects the employee to
    ''' compare against. ApenasConsulta switches the screen to view-only.
    ''' </summary>
    Public Sub PopulateForm(ByVal PKPedido As Integer, PKPessoalAtual As Integer, ByVal dtoImportacao As DTOListaPessoalImportacaoInovar, ByVal VeioDoIGEFE As Boolean, ByVal ApenasConsulta As Boolean)

        Me.Cursor = Cursors.WaitCursor

        ' Inicio stays True while the request is loaded, goes False only while TrataProfissional
        ' runs, returns to True, and is set False at the end.
        Inicio = True

        _dtoImportacao = dtoImportacao

        ' Current identification data for the session's active civil year. Every highlight on the
        ' screen is measured against this object.
        _dtoAtual = ServicoPessoal.LeDadosFuncionarioIdentificacao(PKPessoalAtual, UserHelper.AnoCivilAtivoNaSessao)

        _PKPedido = PKPedido
        _VeioDoIGEFE = VeioDoIGEFE
        _ApenasConsulta = ApenasConsulta

        ' True only when the stored flag is exactly "S". Any other value, including lower case,
        ' means not a teacher.
        _Docente = _dtoAtual.DTO_DadosFuncIdentificacao.Docente = "S"

        ' The title wording depends on the mode: view-only says data received, otherwise it says
        ' comparison.
        If ApenasConsulta = True Then
            Me.lblTitulo.Text = "Dados recebidos do funcionário/docente - " & _dtoAtual.DTO_DadosFuncIdentificacao.Nome & " (" & _dtoAtual.DTO_DadosFuncIdentificacao.NumProc & ")"
        Else
            Me.lblTitulo.Text = "Comparação dos dados com o funcionário/docente - " & _dtoAtual.DTO_DadosFuncIdentificacao.Nome & " (" & _dtoAtual.DTO_DadosFuncIdentificacao.NumProc & ")"
        End If

        'guardar os registos escalao + 
        _Pes = New InovarDal.DALPESSOAL.Pessoal
        ' FromXML returns the deserialized object. The instance created just above serves only to
        ' call it.
        _Pes = _Pes.FromXML(_dtoImportacao._ImportarRegisto.Pessoal.PessoalXML)

        ' The dictionary is keyed by evaluation object and filled below. Clearing it leaves only
        ' this request's evaluations, and Add would throw on a key that is already present.
        Me._DictAvalDesempMobEsc.Clear()

        'guarda os registos para ir buscar os ultimos já que a chave é substituida no update
        For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalEscalo.EscalaoXML
            Dim EscPes As New InovarDal.DALPESSOAL.PessoalEscalo
            EscPes = EscPes.FromXML(Item)
            ' The primary key and employee id are zeroed so the imported grade records carry no
            ' identity from the source database.
            EscPes.Pk_PessoalEscaloes = 0
            EscPes.IDFuncionario = 0
            If EscPes.DataAlteracaoHasValue = True Then
                ' A date in the year 1900 is treated as no date. TrataIdentificacao uses the same
                ' 1900 sentinel for empty dates.
                If EscPes.DataAlteracao.Year = 1900 Then
                    EscPes.DataAlteracaoHasValue = False
                End If
            End If
            If EscPes.DataPrevistaHasValue = True Then
                If EscPes.DataPrevista.Year = 1900 Then
                    EscPes.DataPrevistaHasValue = False
                End If
            End If
            Me._PesEsc.Add(EscPes)
        Next

        'guarda se por acaso mais tarde trazerem os escaloes do nível ultimo que o nosso programa não conhece (escalao/nivel duma actualizacao)
        If Me._dtoImportacao._ImportarRegisto.TabelaEscaloes IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.TabelaEscaloes.EscalaoXML
                Dim Esc As New InovarDal.DALPESSOAL.Escalo
                Esc = Esc.FromXML(Item)
                Me._TabEscaloes.Add(Esc)
            Next
        End If

        'Guarda os registos para ir buscar os descontos
        For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalDesconto.DescontoXML
            Dim DescoPes As New InovarDal.DALPESSOAL.PessoalDesconto
            DescoPes = DescoPes.FromXML(Item)
            ' As with the grade records, the key is cleared so the row is not tied to the source
            ' database.
            DescoPes.Pk_PessoalDescontos = 0
            Me._PesDescontos.Add(DescoPes)
        Next

        'Guarda os registos para ir buscar os descendentes
        For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalDescendente.DescendentesXML
            Dim DiscoPes As New InovarDal.DALPESSOAL.PessoalDescendente
            DiscoPes = DiscoPes.FromXML(Item)
            DiscoPes.Pk_PessoalDescendentes = 0
            Me._PesDescendentes.Add(DiscoPes)
        Next

        For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalSubsidioFamiliar.SubFamiliarXML
            Dim SubFamilPes As New InovarDal.DALPESSOAL.PessoalSubsidioFamiliar
            SubFamilPes = SubFamilPes.FromXML(Item)
            SubFamilPes.Pk_PessoalSubsidioFamiliar = 0
            Me._PesSubFamil.Add(SubFamilPes)
        Next

        ' Training actions, qualifications, internships, evaluations, observed classes and
        ' documents are optional. Each is skipped when its section is Nothing.
        If Me._dtoImportacao._ImportarRegisto.PessoalAccaoFormacao IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalAccaoFormacao.AccaoFormacaoXML
                Dim RegBio As New InovarDal.DALPESSOAL.RegBioAccaoFormacao
                RegBio = RegBio.FromXML(Item)
                RegBio.Pk_RegBioAccaoFormacao = 0
                Me._PesCurriculo.Add(RegBio)
            Next
        End If

        If Me._dtoImportacao._ImportarRegisto.PessoalHabilitaco IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalHabilitaco.HabilXML
                Dim PesHab As New InovarDal.DALPESSOAL.PessoalHabilitaco
                PesHab = PesHab.FromXML(Item)
                PesHab.Pk_PessoalHabilitacoes = 0
                Me._PesHabilitacoes.Add(PesHab)
            Next
        End If

        If Me._dtoImportacao._ImportarRegisto.PessoalEstagio IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalEstagio.EstagioXML
                Dim EstagioPes As New InovarDal.DALPESSOAL.PessoalEstagio
                EstagioPes = EstagioPes.FromXML(Item)
                EstagioPes.Pk_PessoalEstagio = 0
                Me._PesEstagios.Add(EstagioPes)
            Next
        End If


        If Me._dtoImportacao._ImportarRegisto.PessoalAvalDesempenho IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalAvalDesempenho.AvalDesempenhoXML
                ' Unlike the other sections, evaluations keep their Pk_PessoalAvalDesempenho,
                ' because the match on Fk_PessoalAvalDesempenho below depends on it.
                Dim AvalDes As New PessoalAvaliacaoDesempenho
                AvalDes = AvalDes.FromXML(Item)
                If Me._dtoImportacao._ImportarRegisto.PessoalAvalDesempenho.AvalDesempenhoMobilEscXML IsNot Nothing Then
                    ' Finds the highest MobilizaEscalao among the mobilisation records linked to
                    ' this evaluation. For example, linked records with grades 3 and 5 give 5,
                    ' which is stored as the text "5".
                    Dim MaiorEscNecessario As Integer = 0
                    ' The whole mobilisation list is deserialized again for every evaluation, so
                    ' the work grows with the product of the two counts.
                    For Each ItemEsc As String In Me._dtoImportacao._ImportarRegisto.PessoalAvalDesempenho.AvalDesempenhoMobilEscXML
                        Dim AvaDesMobil As New PessoalAvalDesempenhoMobilizaEsc
                        AvaDesMobil = AvaDesMobil.FromXML(ItemEsc)
                        If AvaDesMobil.Fk_PessoalAvalDesempenho = AvalDes.Pk_PessoalAvalDesempenho Then
                            If AvaDesMobil.MobilizaEscalao > MaiorEscNecessario Then
                                MaiorEscNecessario = AvaDesMobil.MobilizaEscalao
                            End If
                        End If
                    Next
                    ' When no linked record exists or none is above zero, the evaluation gets no
                    ' dictionary entry. It is still added to _PesAvalDesempenho.
                    If MaiorEscNecessario <> 0 Then
                        Me._DictAvalDesempMobEsc.Add(AvalDes, CStr(MaiorEscNecessario))
                    End If
                End If
                Me._PesAvalDesempenho.Add(AvalDes)
            Next
        End If

        If Me._dtoImportacao._ImportarRegisto.PessoalAulasObservadas IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.PessoalAulasObservadas.AulasObservadasXML
                Dim AulasObs As New InovarDal.DALPESSOAL.PessoalAulasObservada
                AulasObs = AulasObs.FromXML(Item)
                AulasObs.Pk_PessoalAulasObservada = 0
                Me._PesAulasObservadas.Add(AulasObs)
            Next
        End If

        ' Service periods and their absences go into two separate flat lists. Here the keys are
        ' not zeroed.
        For Each itemTserv As ObjPessoalTempoServico In Me._dtoImportacao._ImportarRegisto.Tempo.TServico
            Dim TempoServ As New PessoalTempoServico
            TempoServ = TempoServ.FromXML(itemTserv.PessoalTempServicoXML)
            Me._PesTempoServico.Add(TempoServ)

            ' Each absence is taken from the Faltas of its own service period. The lists do not
            ' record which period an absence came from.
            For Each itemTservF As ObjPessoalTempoServico.ObjPessoalTempoServicoFalta In itemTserv.Faltas
                Dim FaltaTempo As New PessoalTempoServicoFalta
                FaltaTempo = FaltaTempo.FromXML(itemTservF.PessoalTempServicoFaltaXML)
                Me._PesTempoServicoFaltas.Add(FaltaTempo)
            Next
        Next

        If Me._dtoImportacao._ImportarRegisto.Pessoal.PessoalDocumentosXML IsNot Nothing Then
            For Each Item As String In Me._dtoImportacao._ImportarRegisto.Pessoal.PessoalDocumentosXML
                Dim PesDocs As New DocumentosPessoal
                PesDocs = PesDocs.FromXML(Item)
                PesDocs.Pk_DocumentoPessoal = 0
                ' Documents are read from the Pessoal section, not from a section of their own,
                ' and their key is cleared like the others.
                Me._PesDocumentos.Add(PesDocs)
            Next
        End If

        ' The Trata routines set SelectedValue on these combos, so the combos must be filled
        ' first.
        CarregaComboBoxes()


        'TimeServicoPeriodo
        Me.CarregaComboBoxesTS()

        ' Stored after the lists and combos are loaded and before any section routine runs.
        _PKPessoalAtual = PKPessoalAtual

        _LogUser = UserHelper.LogUtilizadorIP

        '----------------------------------------------------------------
        ' PESSOAL -> IDENTIFICAÇÂO
        '----------------------------------------------------------------
        TrataIdentificacao()

        '----------------------------------------------------------------
        ' PESSOAL - PROFISSIONAL
        '----------------------------------------------------------------
        Inicio = False
        ' The only section routine that runs with Inicio False.
        TrataProfissional()

        '----------------------------------------------------------------
        ' PESSOAL - FISCAL
        '----------------------------------------------------------------
        Inicio = True
        TrataFiscal()


        '----------------------------------------------------------------
        ' PESSOAL - CURRICULO
        '----------------------------------------------------------------
        TrataCurriculo()

        '----------------------------------------------------------------
        ' PESSOAL - HABILITACOES
        '----------------------------------------------------------------
        TrataHabilitacoes()

        '----------------------------------------------------------------
        ' PESSOAL - ESTAGIOS
        '----------------------------------------------------------------
        TrataEstagios()

        '----------------------------------------------------------------
        ' PESSOAL - AVALIACAO
        '----------------------------------------------------------------
        TrataAvalDesempenho()


        '----------------------------------------------------------------
        ' PESSOAL - AULAS
        '----------------------------------------------------------------
        TrataAulasObservadas()

        '----------------------------------------------------------------
        ' PESSOAL - TEMPO SERVICO
        '----------------------------------------------------------------
        TrataTempoServico()

        '----------------------------------------------------------------
        ' PESSOAL - DOCUMENTOS
        '----------------------------------------------------------------
        TrataDocumentos()

        ' A program user key of 0 hides both the evaluation and observed-class grids. Otherwise
        ' one extra permission, access to performance evaluation, controls both.
        If UserHelper.TipoIDUtilizadorProgramaPKUtilizador = 0 Then
            Me.DGAvaliacao.Visible = False
            Me.DGAulas.Visible = False
        Else
            Dim PermissoesExtra As DTOPermissoesExtraUtilizador = New InovarServices.Pessoal.PessoalServiceNew().GetPermissoesExtraUtilizador(UserHelper.TipoIDUtilizadorProgramaPKPessoal, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
            Me.DGAvaliacao.Visible = PermissoesExtra._AcessoAvaliacaoDesempenho
            Me.DGAulas.Visible = PermissoesExtra._AcessoAvaliacaoDesempenho
        End If

        ' In view-only mode every section's accept checkbox and the accept-request button are
        ' hidden, so nothing on the screen can take over the incoming data.
        If _ApenasConsulta = True Then
            Me.chkAceitarAulasObservadas.Visible = False
            Me.chkAceitarAvalDesempenho.Visible = False
            Me.chkAceitarCurriculo.Visible = False
            Me.chkAceitarEstagios.Visible = False
            Me.chkAceitarFiscal.Visible = False
            Me.chkAceitarHabilitacoes.Visible = False
            Me.chkAceitarIdentificacao.Visible = False
            Me.chkAceitarProfissional.Visible = False
            Me.chkAceitarTempoServico.Visible = False
            Me.chkAceitarDocumentos.Visible = False
            Me.btAceitarPedido.Visible = False
        End If

        ' Clears the loading flag and restores the cursor once every section is filled.
        Me.Inicio = False
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Every field follows the same steps. It takes the incoming value from _Pes, with 0, "" or
    ''' false when missing, shows it, and compares it with _dtoAtual. When they differ, it passes
    ''' the current value, or its description, to an AplicaEstilo helper.
    ''' </summary>
    Private Sub TrataIdentificacao()
        '*************************************************
        ' ESTADO CIVIL
        '*************************************************
        Dim EstadoCivil As Integer = 0
        If _Pes.Id_EstadoCivilHasValue = True Then EstadoCivil = _Pes.Id_EstadoCivil
        CmbEstadoCivil.SelectedValue = EstadoCivil
        ' Missing values compare as 0. For example, an incoming state that is absent against a
        ' current key of 2 is flagged, and the description of key 2 is looked up for the
        ' highlight.
        If EstadoCivil <> _dtoAtual.DTO_DadosFuncIdentificacao.FK_EstadoCivil Then
            Dim EstCivil As DTOEstadosCivis = (From x As DTOEstadosCivis In _ListaEstadosCivis Where x.PK_EstadoCivil = _dtoAtual.DTO_DadosFuncIdentificacao.FK_EstadoCivil).FirstOrDefault
            ' When the current key is not in _ListaEstadosCivis, an empty description is passed.
            AplicaEstiloComboBox(CmbEstadoCivil, If(EstCivil Is Nothing, "", EstCivil.Descricao))
        End If

        '*************************************************
        ' TIPO DE IDENTIFICAÇÂO
        '*************************************************
        Dim TipoId As Integer = 0
        If _Pes.Fk_TipoIdentificacaoHasValue = True Then TipoId = _Pes.Fk_TipoIdentificacao
        CmbTipoIdentificacao.SelectedValue = TipoId
        If TipoId <> _dtoAtual.DTO_DadosFuncIdentificacao.FK_TipoIdentificacao Then
            Dim TipoIdenti As DTOTipoIdentificacao = (From x As DTOTipoIdentificacao In _ListaTipoIdentificacao Where x.PK_ME_TipoIdentificacao = _dtoAtual.DTO_DadosFuncIdentificacao.FK_TipoIdentificacao).FirstOrDefault
            AplicaEstiloComboBox(CmbTipoIdentificacao, If(TipoIdenti Is Nothing, "", TipoIdenti.Descricao))

        End If

        '*************************************************
        ' NUMERO DE IDENTIFICAÇÂO
        '*************************************************
        Dim NumId As String = ""
        ' Text fields test for DBNull.Value, not Nothing, before the value is used.
        If _Pes.NumeroIdentificacao IsNot DBNull.Value Then NumId = _Pes.NumeroIdentificacao
        TxtNumeroIdentificacao.Text = NumId
        If NumId <> _dtoAtual.DTO_DadosFuncIdentificacao.NumeroIdentificacao Then
            Me.AplicaEstiloTextBox(TxtNumeroIdentificacao, _dtoAtual.DTO_DadosFuncIdentificacao.NumeroIdentificacao)
        End If

        '*************************************************
        ' DATA EMISSAO
        '*************************************************
        Dim DatEmi As Date = New Date(1900, 1, 1).Date
        ' Dates default to 1 January 1900, and a year not above 1900 counts as empty. In that case
        ' the textbox is not written and the text used for the comparison stays "".
        If _Pes.Data_EmiHasValue = True Then DatEmi = _Pes.Data_Emi.Date
        Dim DatEmiTxt As String = ""
        If DatEmi.Year > 1900 Then
            Me.TxtDataEmissao.Text = DatEmi.To_ddmmyyyy_ZeroPadded
            DatEmiTxt = Me.TxtDataEmissao.Text
        End If
        ' The comparison is made on text. A current date equals the incoming one only when its
        ' string matches the dd/mm/yyyy zero-padded form exactly.
        If DatEmiTxt <> _dtoAtual.DTO_DadosFuncIdentificacao.DataEmissaoIdentificacao Then
            Me.AplicaEstiloTextBox(TxtDataEmissao, _dtoAtual.DTO_DadosFuncIdentificacao.DataEmissaoIdentificacao)
        End If

        '*************************************************
        ' DATA VALIDADE
        '*************************************************
        Dim DatVal As Date = New Date(1900, 1, 1).Date
        If _Pes.Data_ValHasValue = True Then DatVal = _Pes.Data_Val.Date
        Dim DatValTxt As String = ""
        If DatVal.Year > 1900 Then
            Me.TxtDataValidade.Text = DatVal.To_ddmmyyyy_ZeroPadded
            DatValTxt = Me.TxtDataValidade.Text
        End If
        If DatValTxt <> _dtoAtual.DTO_DadosFuncIdentificacao.DataValidadeIdentificacao Then
            Me.AplicaEstiloTextBox(TxtDataValidade, _dtoAtual.DTO_DadosFuncIdentificacao.DataValidadeIdentificacao)
        End If

        '*************************************************
        ' NAO APLICAVEL
        '*************************************************
        Dim ValidadeIdNA As Boolean = False
        ' The not-applicable flag compares as Booleans. A missing incoming value counts as false.
        If _Pes.ValidadeTipoIdentNaoAplicaHasValue = True Then ValidadeIdNA = _Pes.ValidadeTipoIdentNaoAplica
        Me.ChkNaoAplicavel.Checked = ValidadeIdNA
        If ValidadeIdNA <> _dtoAtual.DTO_DadosFuncIdentificacao.ValidadeTipoIdentNaoAplica Then
            ' Unlike text and combo fields, no current value is passed for the checkbox.
            Me.AplicaEstiloCheckBox(ChkNaoAplicavel)
        End If

        '*************************************************
        ' MORADA
        '*************************************************
        Dim Morada As String = ""
        If _Pes.Morada IsNot DBNull.Value Then Morada = _Pes.Morada
        Me.TxtMorada.Text = Morada
        If Morada <> _dtoAtual.DTO_DadosFuncIdentificacao.Morada Then
            Me.AplicaEstiloTextBox(TxtMorada, _dtoAtual.DTO_DadosFuncIdentificacao.Morada)
        End If

        '*************************************************
        ' CODIGO POSTAL
        '*************************************************
        Dim CodPostal As Integer = 0
        If _Pes.Id_CodPostalHasValue = True Then CodPostal = _Pes.Id_CodPostal
        ' Called with 0 when the incoming record has no postal code. The returned DTO fills all
        ' three postal fields.
        Dim CodPos As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(CodPostal)
        Me.TxtCP4.Text = CodPos.CP4
        Me.TxtCP3.Text = CodPos.CP3
        Me.TxtCPLocalidade.Text = CodPos.Localidade
        ' One key difference highlights the number, the suffix and the locality together, each
        ' with the current code's part.
        If CodPostal <> _dtoAtual.DTO_DadosFuncIdentificacao.FK_CodigoPostal Then
            Dim CodPosDTO As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(_dtoAtual.DTO_DadosFuncIdentificacao.FK_CodigoPostal)
            Me.AplicaEstiloTextBox(TxtCP4, CodPosDTO.CP4)
            Me.AplicaEstiloTextBox(TxtCP3, CodPosDTO.CP3)
            Me.AplicaEstiloTextBox(TxtCPLocalidade, CodPosDTO.Localidade)
        End If

        '*************************************************
        ' DISTRITO
        '*************************************************
        Dim Distrito As Integer = 0
        If _Pes.DistritoHasValue = True Then Distrito = _Pes.Distrito
        Me.CmbDistrito.SelectedValue = Distrito
        Dim DistritoAtual As Integer = _dtoAtual.DTO_DadosFuncIdentificacao.FK_Distrito
        If Distrito <> DistritoAtual Then
            Dim Dist As DTODistrito = (From x As DTODistrito In _ListaDistritos Where x.PK_Distrito = DistritoAtual).FirstOrDefault
            Me.AplicaEstiloComboBox(Me.CmbDistrito, If(Dist Is Nothing, "", Dist.Distrito))
        End If

        ' Loads the municipalities of the incoming district before one is selected, so the
        ' incoming municipality can be found in the combo.
        CarregaComboConcelhos(Distrito, True)

        '*************************************************
        ' CONCELHO
        '*************************************************
        Dim Mun As Integer = 0
        If _Pes.ConcelhoHasValue = True Then Mun = _Pes.Concelho
        Me.CmbConcelho.SelectedValue = Mun
        Dim ConcelhoAtual As Integer = _dtoAtual.DTO_DadosFuncIdentificacao.FK_Concelho
        If Mun <> ConcelhoAtual Then
            ' Reloads the municipality data with the current district, so _ListaConcelhos can
            ' provide the current municipality's description. This happens after SelectedValue was
            ' already set.
            CarregaComboConcelhos(DistritoAtual, False)
            Dim muns As DTOConcelho = (From x As DTOConcelho In _ListaConcelhos Where x.PK_Concelho = ConcelhoAtual).FirstOrDefault
            Me.AplicaEstiloComboBox(Me.CmbConcelho, If(muns Is Nothing, "", muns.Concelho))
        End If

        ' Loads the parishes of the incoming municipality before the incoming parish is selected.
        CarregaComboFreguesias(Mun, True)

        '*************************************************
        ' FREGUESIA
        '*************************************************
        Dim Fregue As Integer = 0
        If _Pes.FreguesiaHasValue = True Then Fregue = _Pes.Freguesia
        Me.CmbFreguesia.SelectedValue = Fregue
        If Fregue <> _dtoAtual.DTO_DadosFuncIdentificacao.FK_Freguesia Then
            ' Reloads the parish data with the current municipality, so the current parish's
            ' description can be found for the highlight.
            CarregaComboFreguesias(ConcelhoAtual, False)
            Dim Freg As DTOFreguesia = (From x As DTOFreguesia In _ListaFreguesias Where x.PK_Freguesia = _dtoAtual.DTO_DadosFuncIdentificacao.FK_Freguesia).FirstOrDefault
            Me.AplicaEstiloComboBox(Me.CmbFreguesia, If(Freg Is Nothing, "", Freg.Freguesia))
        End If


        '*************************************************
        ' TELEFONE
        '*************************************************
        Dim Tlf As String = ""
        ' Phone, mobile and email all follow the text pattern: DBNull becomes "", and a difference
        ' is highlighted with the current text.
        If _Pes.Telef IsNot DBNull.Value Then Tlf = _Pes.Telef
        Me.TxtTelefone.Text = Tlf
        If Tlf <> _dtoAtual.DTO_DadosFuncIdentificacao.Telefone Then
            Me.AplicaEstiloTextBox(TxtTelefone, _dtoAtual.DTO_DadosFuncIdentificacao.Telefone)
        End If

        '*************************************************
        ' TELEMOVEL
        '*************************************************
        Dim Tlm As String = ""
        If _Pes.Telemovel IsNot DBNull.Value Then Tlm = _Pes.Telemovel
        TxtTelemovel.Text = Tlm
        If Tlm <> _dtoAtual.DTO_DadosFuncIdentificacao.Telemovel Then
            Me.AplicaEstiloTextBox(TxtTelemovel, _dtoAtual.DTO_DadosFuncIdentificacao.Telemovel)
        End If

        '*************************************************
        ' EMAIL
        '*************************************************
        Dim EMail As String = ""
        If _Pes.Email IsNot DBNull.Value Then EMail = _Pes.Email
        Me.TxtEmail.Text = EMail
        If EMail <> _dtoAtual.DTO_DadosFuncIdentificacao.E_Mail Then
            Me.AplicaEstiloTextBox(TxtEmail, _dtoAtual.DTO_DadosFuncIdentificacao.E_Mail)
        End If
    End Sub



End Class
