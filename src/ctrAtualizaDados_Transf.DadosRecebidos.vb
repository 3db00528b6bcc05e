Imports InovarServices.DALDTOs
Imports InovarDal.DALPESSOAL

' The receiving side of a transfer between schools: the controls, their lists, each part of the received record shown against
' this school's record, and its acceptance.
Partial Public Class ctrAtualizaDados_Transf

    ''' <summary>This school's current staff row of the person (Nothing for a person new to the school), read when first compared.</summary>
    Private _Atual As DataRow
    ''' <summary>
    ''' Records that the lookup in Difere has run, even when it found no row. _Atual alone cannot
    ''' tell "not read yet" from "no row", so without this flag the query would repeat for every
    ''' field.
    ''' </summary>
    Private _AtualLido As Boolean

    Private Sub InitializeComponent()
        Me.PnlDadosPessoais = New Gizmox.WebGUI.Forms.Panel With {.Name = "PnlDadosPessoais"}
        Me.TxtEmail = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtEmail"}
        Me.TxtTelemovel = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtTelemovel"}
        Me.TxtTelefone = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtTelefone"}
        Me.GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox4"}
        Me.TxtMorada = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtMorada"}
        Me.TxtCPLocalidade = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtCPLocalidade"}
        Me.TxtCP3 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtCP3"}
        Me.TxtCP4 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtCP4"}
        Me.CmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbFreguesia"}
        Me.CmbConcelho = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbConcelho"}
        Me.CmbDistrito = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbDistrito"}
        Me.TxtNumeroIdentificacao = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtNumeroIdentificacao"}
        Me.CmbEstadoCivil = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbEstadoCivil"}
        Me.CmbTipoIdentificacao = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbTipoIdentificacao"}
        Me.Label15 = New Gizmox.WebGUI.Forms.Label With {.Name = "Label15"}
        Me.ChkNaoAplicavel = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "ChkNaoAplicavel"}
        Me.TxtDataValidade = New Gizmox.WebGUI.Forms.MaskedTextBox With {.Name = "TxtDataValidade"}
        Me.TxtDataEmissao = New Gizmox.WebGUI.Forms.MaskedTextBox With {.Name = "TxtDataEmissao"}
        Me.PnlPrincipal = New Gizmox.WebGUI.Forms.Panel With {.Name = "PnlPrincipal"}
        Me.gbIdentificacao = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "gbIdentificacao"}
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox3"}
        Me.gbFiscal = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "gbFiscal"}
        Me.gbCurriculo = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "gbCurriculo"}
        Me.GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox2"}
        Me.cmbTipoRendimentoIRS = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbTipoRendimentoIRS"}
        Me.chkIsentoIRS = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkIsentoIRS"}
        Me.TxtTaxaIRS = New TextBoxComVirgula With {.Name = "TxtTaxaIRS"}
        Me.CmbDeclaranteDeficiente = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbDeclaranteDeficiente"}
        Me.lblEx = New Gizmox.WebGUI.Forms.Label With {.Name = "lblEx"}
        Me.TxtNumeroTitulares = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtNumeroTitulares"}
        Me.lblEx1 = New Gizmox.WebGUI.Forms.Label With {.Name = "lblEx1"}
        Me.TxtNumeroDependentes = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtNumeroDependentes"}
        Me.TxtNumeroDependentesDeficientes = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtNumeroDependentesDeficientes"}
        Me.TextBox3 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TextBox3"}
        Me.GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox5"}
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel1"}
        Me.txtRendimento = New TextBoxComVirgula With {.Name = "txtRendimento"}
        Me.txtRendimento_Escalao = New TextBoxComVirgula With {.Name = "txtRendimento_Escalao"}
        Me.TextBox18 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TextBox18"}
        Me.txtEscalao = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtEscalao"}
        Me.ckbGravidez = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "ckbGravidez"}
        Me.ckbRegimeMonoparental = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "ckbRegimeMonoparental"}
        Me.lblIBAN = New Gizmox.WebGUI.Forms.Label With {.Name = "lblIBAN"}
        Me.txtIban = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtIban"}
        Me.txtSwift = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtSwift"}
        Me.GBAccoesFormacao = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBAccoesFormacao"}
        Me.DGAccoesFormacao = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGAccoesFormacao"}
        Me.dgtAnoLectivoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDesignacaoAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAnexosAccao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtHorasAccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtCreditos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtPK_AccaoFormacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.chkAceitarIdentificacao = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarIdentificacao"}
        Me.chkAceitarFiscal = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarFiscal"}
        Me.DGDescontos = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGDescontos"}
        Me.dgtNumeroBeneficiario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDescontoVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtValorOuPercentagem = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataLimite = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtPK_PessoalDesconto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DGDescendentes = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGDescendentes"}
        Me.dgtDataNascimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtIdade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtNomeDescendente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgckbDeficiente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgckbAbonar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.txtPK_PessoalDescente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GBProfissional = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBProfissional"}
        Me.cmbVinculo = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbVinculo"}
        Me.CmbCategoriaProfissional = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbCategoriaProfissional"}
        Me.lblCodigoGrupo = New Gizmox.WebGUI.Forms.Label With {.Name = "lblCodigoGrupo"}
        Me.CmbCodigoGrupo = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbCodigoGrupo"}
        Me.txtIndice = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtIndice"}
        Me.lbIndice = New Gizmox.WebGUI.Forms.Label With {.Name = "lbIndice"}
        Me.txtVencimentoIndice = New TextBoxComVirgula With {.Name = "txtVencimentoIndice"}
        Me.GBPosicaoTransitoria = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBPosicaoTransitoria"}
        Me.cmbIntervaloRemunTransitoria = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbIntervaloRemunTransitoria"}
        Me.txtIndiceRemunTransitoria = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtIndiceRemunTransitoria"}
        Me.txtDataPosicaoTransitoria = New Gizmox.WebGUI.Forms.MaskedTextBox With {.Name = "txtDataPosicaoTransitoria"}
        Me.txtPosicaoTransitoria = New TextBoxComVirgula With {.Name = "txtPosicaoTransitoria"}
        Me.DGTabelaRemuneratoria = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGTabelaRemuneratoria"}
        Me.dgtPosicaoRemun = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtEscalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAnos = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtIndice = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtVencimento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAlteracao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtModanca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtPK_PessoalEscaloes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtFK_Escalao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.chkAceitarProfissional = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarProfissional"}
        Me.GBTempoServico = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBTempoServico"}
        Me.chkAceitarTempoServico = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarTempoServico"}
        Me.chkAceitarCurriculo = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarCurriculo"}
        Me.DGTempoServico = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGTempoServico"}
        Me.dgtAnoLectivoTempoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataTermo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDecorrido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDescontar = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAntiguidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAposentacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtProgressao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTotal = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAntesProfissionalizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDepoisProfissionalizacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtPK_PessoalTempoServico = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.btAceitarPedido = New Gizmox.WebGUI.Forms.Button With {.Name = "btAceitarPedido"}
        Me.lblTitulo = New Gizmox.WebGUI.Forms.Label With {.Name = "lblTitulo"}
        Me.TxtNIB = New Gizmox.WebGUI.Forms.TextBox With {.Name = "TxtNIB"}
        Me.txtCGA = New TextBoxComVirgula With {.Name = "txtCGA"}
        Me.txtSS = New TextBoxComVirgula With {.Name = "txtSS"}
        Me.lblPerct1 = New Gizmox.WebGUI.Forms.Label With {.Name = "lblPerct1"}
        Me.lblPerct2 = New Gizmox.WebGUI.Forms.Label With {.Name = "lblPerct2"}
        Me.chkCGA = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkCGA"}
        Me.txtNumeroSS = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtNumeroSS"}
        Me.chkSS = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkSS"}
        Me.GBHabilitacoes = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBHabilitacoes"}
        Me.chkAceitarHabilitacoes = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarHabilitacoes"}
        Me.DGHabilitacoesAcademicas = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGHabilitacoesAcademicas"}
        Me.dgtHabilitacoesAcademicas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtTipoEnsino = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtInstituicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtCurso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtClassificacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataConclusao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.txtPK_PessoalHabilitacoes = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GBEstagios = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBEstagios"}
        Me.chkAceitarEstagios = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarEstagios"}
        Me.DGEstagios = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGEstagios"}
        Me.dgtTipoEstagio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDesignacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtClassificacaoEstagio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtConclusao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataDRJO = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtEntidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtPk_EstagioProfissional = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtPk_TipoEstagio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GBAvalDesempenho = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBAvalDesempenho"}
        Me.chkAceitarAvalDesempenho = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarAvalDesempenho"}
        Me.DGAvaliacao = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGAvaliacao"}
        Me.dgtAnoLetAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDataAvaliacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtAvalMobiliza = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.chkAceitarAulasObservadas = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarAulasObservadas"}
        Me.GBAulasObservadas = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBAulasObservadas"}
        Me.DGAulas = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGAulas"}
        Me.dgtDataAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtIndiceAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtCkDispensadoAula = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
        Me.dgtMobilizaAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtObservacoesAula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.GroupBox9 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox9"}
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox1"}
        Me.txtArt74 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtArt74"}
        Me.CmbTS_Beneficia = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbTS_Beneficia"}
        Me.GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox6"}
        Me.txtDataB18002577F = New Gizmox.WebGUI.Forms.MaskedTextBox With {.Name = "txtDataB18002577F"}
        Me.lbDataB18002577F = New Gizmox.WebGUI.Forms.Label With {.Name = "lbDataB18002577F"}
        Me.Label1 = New Gizmox.WebGUI.Forms.Label With {.Name = "Label1"}
        Me.CmbTS_Modulo = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbTS_Modulo"}
        Me.CmbTS_Formacao = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "CmbTS_Formacao"}
        Me.GroupBox7 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox7"}
        Me.txtTrans = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtTrans"}
        Me.txtTS_DiasRemanescentes = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtTS_DiasRemanescentes"}
        Me.txtTS_ListaProgressao = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtTS_ListaProgressao"}
        Me.txtTS_Descongel = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtTS_Descongel"}
        Me.GroupBox8 = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GroupBox8"}
        Me.txtP1 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtP1"}
        Me.txtP2 = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtP2"}
        Me.GBAnexos = New Gizmox.WebGUI.Forms.GroupBox With {.Name = "GBAnexos"}
        Me.chkAceitarDocumentos = New Gizmox.WebGUI.Forms.CheckBox With {.Name = "chkAceitarDocumentos"}
        Me.DGDocumentos = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGDocumentos"}
        Me.dgtDoc_Data = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDoc_Entidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.dgtDoc_Assunto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.DGAccoesFormacao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtAnoLectivoAccaoFormacao, Me.dgtDesignacaoAccaoFormacao, Me.dgtAnexosAccao, Me.dgtHorasAccaoFormacao, Me.dgtCreditos, Me.txtPK_AccaoFormacao})
        Me.dgtAnoLectivoAccaoFormacao.Name = "dgtAnoLectivoAccaoFormacao" : Me.dgtAnoLectivoAccaoFormacao.HeaderText = "Ano"
        Me.dgtDesignacaoAccaoFormacao.Name = "dgtDesignacaoAccaoFormacao" : Me.dgtDesignacaoAccaoFormacao.HeaderText = "Formação"
        Me.dgtAnexosAccao.Name = "dgtAnexosAccao" : Me.dgtAnexosAccao.HeaderText = "Anexos"
        Me.dgtHorasAccaoFormacao.Name = "dgtHorasAccaoFormacao" : Me.dgtHorasAccaoFormacao.HeaderText = "Horas"
        Me.dgtCreditos.Name = "dgtCreditos" : Me.dgtCreditos.HeaderText = "Créditos"
        Me.txtPK_AccaoFormacao.Name = "txtPK_AccaoFormacao" : Me.txtPK_AccaoFormacao.Visible = False
        Me.DGDescontos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtNumeroBeneficiario, Me.dgtDescontoVencimento, Me.dgtValorOuPercentagem, Me.dgtDataLimite, Me.txtPK_PessoalDesconto})
        Me.dgtNumeroBeneficiario.Name = "dgtNumeroBeneficiario" : Me.dgtNumeroBeneficiario.HeaderText = "Nº Beneficiário"
        Me.dgtDescontoVencimento.Name = "dgtDescontoVencimento" : Me.dgtDescontoVencimento.HeaderText = "Desconto"
        Me.dgtValorOuPercentagem.Name = "dgtValorOuPercentagem" : Me.dgtValorOuPercentagem.HeaderText = "Valor/%"
        Me.dgtDataLimite.Name = "dgtDataLimite" : Me.dgtDataLimite.HeaderText = "Data Limite"
        Me.txtPK_PessoalDesconto.Name = "txtPK_PessoalDesconto" : Me.txtPK_PessoalDesconto.Visible = False
        Me.DGDescendentes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtDataNascimento, Me.dgtIdade, Me.dgtNomeDescendente, Me.dgckbDeficiente, Me.dgckbAbonar, Me.txtPK_PessoalDescente})
        Me.dgtDataNascimento.Name = "dgtDataNascimento" : Me.dgtDataNascimento.HeaderText = "Nascimento"
        Me.dgtIdade.Name = "dgtIdade" : Me.dgtIdade.HeaderText = "Idade"
        Me.dgtNomeDescendente.Name = "dgtNomeDescendente" : Me.dgtNomeDescendente.HeaderText = "Nome"
        Me.dgckbDeficiente.Name = "dgckbDeficiente" : Me.dgckbDeficiente.HeaderText = "Deficiente"
        Me.dgckbAbonar.Name = "dgckbAbonar" : Me.dgckbAbonar.HeaderText = "Abono"
        Me.txtPK_PessoalDescente.Name = "txtPK_PessoalDescente" : Me.txtPK_PessoalDescente.Visible = False
        Me.DGTabelaRemuneratoria.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtPosicaoRemun, Me.dgtEscalao, Me.dgtAnos, Me.dgtIndice, Me.dgtVencimento, Me.dgtAlteracao, Me.dgtModanca, Me.dgtPK_PessoalEscaloes, Me.dgtFK_Escalao})
        Me.dgtPosicaoRemun.Name = "dgtPosicaoRemun" : Me.dgtPosicaoRemun.HeaderText = "Posição"
        Me.dgtEscalao.Name = "dgtEscalao" : Me.dgtEscalao.HeaderText = "Escalão"
        Me.dgtAnos.Name = "dgtAnos" : Me.dgtAnos.HeaderText = "Anos"
        Me.dgtIndice.Name = "dgtIndice" : Me.dgtIndice.HeaderText = "Índice"
        Me.dgtVencimento.Name = "dgtVencimento" : Me.dgtVencimento.HeaderText = "Vencimento"
        Me.dgtAlteracao.Name = "dgtAlteracao" : Me.dgtAlteracao.HeaderText = "Alteração"
        Me.dgtModanca.Name = "dgtModanca" : Me.dgtModanca.HeaderText = "Mudança"
        Me.dgtPK_PessoalEscaloes.Name = "dgtPK_PessoalEscaloes" : Me.dgtPK_PessoalEscaloes.Visible = False
        Me.dgtFK_Escalao.Name = "dgtFK_Escalao" : Me.dgtFK_Escalao.Visible = False
        Me.DGTempoServico.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtAnoLectivoTempoServico, Me.dgtDataInicio, Me.dgtDataTermo, Me.dgtDecorrido, Me.dgtDescontar, Me.dgtAntiguidade, Me.dgtAposentacao, Me.dgtProgressao, Me.dgtTotal, Me.dgtAntesProfissionalizacao, Me.dgtDepoisProfissionalizacao, Me.txtPK_PessoalTempoServico})
        Me.dgtAnoLectivoTempoServico.Name = "dgtAnoLectivoTempoServico" : Me.dgtAnoLectivoTempoServico.HeaderText = "Ano"
        Me.dgtDataInicio.Name = "dgtDataInicio" : Me.dgtDataInicio.HeaderText = "Início"
        Me.dgtDataTermo.Name = "dgtDataTermo" : Me.dgtDataTermo.HeaderText = "Termo"
        Me.dgtDecorrido.Name = "dgtDecorrido" : Me.dgtDecorrido.HeaderText = "Decorrido"
        Me.dgtDescontar.Name = "dgtDescontar" : Me.dgtDescontar.HeaderText = "Descontar"
        Me.dgtAntiguidade.Name = "dgtAntiguidade" : Me.dgtAntiguidade.HeaderText = "Antiguidade"
        Me.dgtAposentacao.Name = "dgtAposentacao" : Me.dgtAposentacao.HeaderText = "Aposentação"
        Me.dgtProgressao.Name = "dgtProgressao" : Me.dgtProgressao.HeaderText = "Progressão"
        Me.dgtTotal.Name = "dgtTotal" : Me.dgtTotal.HeaderText = "Escola"
        Me.dgtAntesProfissionalizacao.Name = "dgtAntesProfissionalizacao" : Me.dgtAntesProfissionalizacao.HeaderText = "Conc. Antes"
        Me.dgtDepoisProfissionalizacao.Name = "dgtDepoisProfissionalizacao" : Me.dgtDepoisProfissionalizacao.HeaderText = "Conc. Depois"
        Me.txtPK_PessoalTempoServico.Name = "txtPK_PessoalTempoServico" : Me.txtPK_PessoalTempoServico.Visible = False
        Me.DGHabilitacoesAcademicas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtHabilitacoesAcademicas, Me.dgtTipoEnsino, Me.dgtInstituicao, Me.dgtCurso, Me.dgtClassificacao, Me.dgtDataConclusao, Me.txtPK_PessoalHabilitacoes})
        Me.dgtHabilitacoesAcademicas.Name = "dgtHabilitacoesAcademicas" : Me.dgtHabilitacoesAcademicas.HeaderText = "Habilitação"
        Me.dgtTipoEnsino.Name = "dgtTipoEnsino" : Me.dgtTipoEnsino.HeaderText = "Tipo Ensino"
        Me.dgtInstituicao.Name = "dgtInstituicao" : Me.dgtInstituicao.HeaderText = "Instituição"
        Me.dgtCurso.Name = "dgtCurso" : Me.dgtCurso.HeaderText = "Curso"
        Me.dgtClassificacao.Name = "dgtClassificacao" : Me.dgtClassificacao.HeaderText = "Classificação"
        Me.dgtDataConclusao.Name = "dgtDataConclusao" : Me.dgtDataConclusao.HeaderText = "Conclusão"
        Me.txtPK_PessoalHabilitacoes.Name = "txtPK_PessoalHabilitacoes" : Me.txtPK_PessoalHabilitacoes.Visible = False
        Me.DGEstagios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtTipoEstagio, Me.dgtDesignacao, Me.dgtClassificacaoEstagio, Me.dgtConclusao, Me.dgtDataDRJO, Me.dgtEntidade, Me.dgtPk_EstagioProfissional, Me.dgtPk_TipoEstagio})
        Me.dgtTipoEstagio.Name = "dgtTipoEstagio" : Me.dgtTipoEstagio.HeaderText = "Tipo"
        Me.dgtDesignacao.Name = "dgtDesignacao" : Me.dgtDesignacao.HeaderText = "Designação"
        Me.dgtClassificacaoEstagio.Name = "dgtClassificacaoEstagio" : Me.dgtClassificacaoEstagio.HeaderText = "Classificação"
        Me.dgtConclusao.Name = "dgtConclusao" : Me.dgtConclusao.HeaderText = "Conclusão"
        Me.dgtDataDRJO.Name = "dgtDataDRJO" : Me.dgtDataDRJO.HeaderText = "Data DR"
        Me.dgtEntidade.Name = "dgtEntidade" : Me.dgtEntidade.HeaderText = "Entidade"
        Me.dgtPk_EstagioProfissional.Name = "dgtPk_EstagioProfissional" : Me.dgtPk_EstagioProfissional.Visible = False
        Me.dgtPk_TipoEstagio.Name = "dgtPk_TipoEstagio" : Me.dgtPk_TipoEstagio.Visible = False
        Me.DGAvaliacao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtAnoLetAvaliacao, Me.dgtAvaliacao, Me.dgtDataAvaliacao, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn7, Me.dgtAvalMobiliza})
        Me.dgtAnoLetAvaliacao.Name = "dgtAnoLetAvaliacao" : Me.dgtAnoLetAvaliacao.HeaderText = "Ano"
        Me.dgtAvaliacao.Name = "dgtAvaliacao" : Me.dgtAvaliacao.HeaderText = "Avaliação"
        Me.dgtDataAvaliacao.Name = "dgtDataAvaliacao" : Me.dgtDataAvaliacao.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3" : Me.DataGridViewTextBoxColumn3.HeaderText = "Quantitativa"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7" : Me.DataGridViewTextBoxColumn7.HeaderText = "Escalão"
        Me.dgtAvalMobiliza.Name = "dgtAvalMobiliza" : Me.dgtAvalMobiliza.HeaderText = "Mobiliza Escalão"
        Me.DGAulas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtDataAula, Me.dgtIndiceAula, Me.dgtCkDispensadoAula, Me.dgtMobilizaAula, Me.dgtObservacoesAula, Me.DataGridViewTextBoxColumn4})
        Me.dgtDataAula.Name = "dgtDataAula" : Me.dgtDataAula.HeaderText = "Data"
        Me.dgtIndiceAula.Name = "dgtIndiceAula" : Me.dgtIndiceAula.HeaderText = "Escalão"
        Me.dgtCkDispensadoAula.Name = "dgtCkDispensadoAula" : Me.dgtCkDispensadoAula.HeaderText = "Dispensado"
        Me.dgtMobilizaAula.Name = "dgtMobilizaAula" : Me.dgtMobilizaAula.HeaderText = "Mobiliza Escalão"
        Me.dgtObservacoesAula.Name = "dgtObservacoesAula" : Me.dgtObservacoesAula.HeaderText = "Observações"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4" : Me.DataGridViewTextBoxColumn4.HeaderText = "Data Dispensa"
        Me.DGDocumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgtDoc_Data, Me.dgtDoc_Entidade, Me.dgtDoc_Assunto})
        Me.dgtDoc_Data.Name = "dgtDoc_Data" : Me.dgtDoc_Data.HeaderText = "Data"
        Me.dgtDoc_Entidade.Name = "dgtDoc_Entidade" : Me.dgtDoc_Entidade.HeaderText = "Entidade"
        Me.dgtDoc_Assunto.Name = "dgtDoc_Assunto" : Me.dgtDoc_Assunto.HeaderText = "Assunto"
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.cmbTipoRendimentoIRS.Visible = False
        Me.lblTitulo.AutoSize = True
        Me.btAceitarPedido.Text = "Aceitar"
        Me.PnlPrincipal.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PnlPrincipal.AutoScroll = True
        Dim coluna As New System.Windows.Forms.FlowLayoutPanel With {.FlowDirection = System.Windows.Forms.FlowDirection.TopDown, .WrapContents = False, .AutoSize = True}
        coluna.Controls.AddRange(New System.Windows.Forms.Control() {lblTitulo, btAceitarPedido,
            Grupo(gbIdentificacao, "Identificação", chkAceitarIdentificacao, "Estado civil", CmbEstadoCivil, "Tipo de identificação", CmbTipoIdentificacao, "Número", TxtNumeroIdentificacao,
                  "Emissão", TxtDataEmissao, "Validade", TxtDataValidade, ChkNaoAplicavel, "Morada", TxtMorada, "Código postal", TxtCP4, TxtCP3, TxtCPLocalidade, "Distrito", CmbDistrito,
                  "Concelho", CmbConcelho, "Freguesia", CmbFreguesia, "Telefone", TxtTelefone, "Telemóvel", TxtTelemovel, "Email", TxtEmail),
            Grupo(GBProfissional, "Profissional", chkAceitarProfissional, "Vínculo", cmbVinculo, "Categoria", CmbCategoriaProfissional, "Grupo", CmbCodigoGrupo, "Índice", txtIndice,
                  "Vencimento", txtVencimentoIndice, "Posição transitória", cmbIntervaloRemunTransitoria, txtIndiceRemunTransitoria, txtDataPosicaoTransitoria, txtPosicaoTransitoria, DGTabelaRemuneratoria),
            Grupo(gbFiscal, "Fiscal", chkAceitarFiscal, chkIsentoIRS, cmbTipoRendimentoIRS, "Taxa IRS", TxtTaxaIRS, "Titulares", TxtNumeroTitulares, "Dependentes", TxtNumeroDependentes,
                  "Dependentes deficientes", TxtNumeroDependentesDeficientes, "Declarante deficiente", CmbDeclaranteDeficiente, "IBAN", txtIban, "NIB", TxtNIB, "SWIFT", txtSwift,
                  chkCGA, txtCGA, chkSS, txtSS, "Nº SS", txtNumeroSS, "Rendimento", txtRendimento, txtRendimento_Escalao, "Escalão", txtEscalao, ckbGravidez, ckbRegimeMonoparental, DGDescontos, DGDescendentes),
            Grupo(GBTempoServico, "Tempo de serviço", chkAceitarTempoServico, "1º período", txtP1, "2º período", txtP2, "Transição", txtTrans, "Art. 74", txtArt74, "Beneficia", CmbTS_Beneficia,
                  "Formação", CmbTS_Formacao, txtDataB18002577F, "Módulo", CmbTS_Modulo, "Remanescentes", txtTS_DiasRemanescentes, "Lista progressão", txtTS_ListaProgressao,
                  "Descongelamento", txtTS_Descongel, DGTempoServico),
            Grupo(GBAccoesFormacao, "Ações de formação", chkAceitarCurriculo, DGAccoesFormacao),
            Grupo(GBHabilitacoes, "Habilitações", chkAceitarHabilitacoes, DGHabilitacoesAcademicas),
            Grupo(GBEstagios, "Estágios", chkAceitarEstagios, DGEstagios),
            Grupo(GBAvalDesempenho, "Avaliação de desempenho", chkAceitarAvalDesempenho, DGAvaliacao),
            Grupo(GBAulasObservadas, "Aulas observadas", chkAceitarAulasObservadas, DGAulas),
            Grupo(GBAnexos, "Documentos", chkAceitarDocumentos, DGDocumentos)})
        For Each c In {chkAceitarIdentificacao, chkAceitarProfissional, chkAceitarFiscal, chkAceitarTempoServico, chkAceitarCurriculo, chkAceitarHabilitacoes, chkAceitarEstagios,
                       chkAceitarAvalDesempenho, chkAceitarAulasObservadas, chkAceitarDocumentos}
            c.Text = "Aceitar"
        Next
        chkIsentoIRS.Text = "Isento IRS" : ChkNaoAplicavel.Text = "Validade não aplicável" : chkCGA.Text = "CGA" : chkSS.Text = "SS"
        ckbGravidez.Text = "Gravidez" : ckbRegimeMonoparental.Text = "Monoparental"
        Me.PnlPrincipal.Controls.Add(coluna)
        Me.Controls.Add(Me.PnlPrincipal)
    End Sub

    ''' <summary>A part of the record: its group box, holding its captions (text) and controls in order; grids take the whole width.</summary>
    Private Function Grupo(gb As Gizmox.WebGUI.Forms.GroupBox, Titulo As String, ParamArray Itens As Object()) As Gizmox.WebGUI.Forms.GroupBox
        ' The group box auto-sizes around its flow panel. The fixed size only sets the starting
        ' width.
        gb.Text = Titulo
        gb.Size = New Size(940, 40)
        gb.AutoSize = True
        Dim fl As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Fill, .AutoSize = True}
        For Each i In Itens
            ' A string item becomes a caption label placed before the control that follows it.
            If TypeOf i Is String Then
                fl.Controls.Add(New System.Windows.Forms.Label With {.Text = CStr(i), .AutoSize = True, .Margin = New System.Windows.Forms.Padding(3, 6, 0, 0)})
            Else
                Dim c = CType(i, System.Windows.Forms.Control)
                If TypeOf c Is System.Windows.Forms.DataGridView Then
                    c.Size = New Size(920, 110)
                    CType(c, System.Windows.Forms.DataGridView).AllowUserToAddRows = False
                    CType(c, System.Windows.Forms.DataGridView).ReadOnly = True
                    ' Puts a flow break after the control added just before the grid, so each grid
                    ' starts on its own line. This means a grid must never be the first item of a
                    ' group.
                    fl.SetFlowBreak(fl.Controls(fl.Controls.Count - 1), True)
                ElseIf TypeOf c Is System.Windows.Forms.TextBoxBase OrElse TypeOf c Is System.Windows.Forms.ComboBox Then
                    ' Text boxes and combos get one common width so the caption/control pairs line
                    ' up as they wrap.
                    c.Width = 150
                End If
                fl.Controls.Add(c)
            End If
        Next
        gb.Controls.Add(fl)
        Return gb
    End Function

    Private Sub AplicaEstiloTextBox(ByVal ctr As Gizmox.WebGUI.Forms.MaskedTextBox, ByVal ValorToolTip As String)
        ' In view-only mode a differing value is left unmarked. Otherwise the red border flags it,
        ' and the tooltip shows the value this school holds now.
        If Not _ApenasConsulta Then
            ctr.BorderWidth = 3
            ctr.BorderColor = Drawing.Color.Red
            ToolTip1.SetToolTip(ctr, "Valor existente atualmente: " & ValorToolTip)
        End If
    End Sub

#Region "Listas"

    ''' <summary>A combo's list from (key, text) pairs.</summary>
    Private Shared Sub Lista(cmb As Gizmox.WebGUI.Forms.ComboBox, Itens As IEnumerable(Of Tuple(Of Object, String)))
        Dim dt As New DataTable
        ' The ID column takes the type of the first key, for example Boolean for the yes/no lists.
        ' An empty list falls back to Integer.
        dt.Columns.Add("ID", If(Itens.Any, Itens.First.Item1.GetType, GetType(Integer)))
        dt.Columns.Add("Descricao", GetType(String))
        For Each i In Itens
            dt.Rows.Add(i.Item1, i.Item2)
        Next
        cmb.DataSource = dt.DefaultView
        cmb.DisplayMember = "Descricao"
        cmb.ValueMember = "ID"
        ' Leaves nothing selected, so the MostraX methods decide the selection.
        cmb.SelectedItem = Nothing
    End Sub

    Private Sub CarregaComboBoxes()
        _ListaEstadosCivis = ServicoComboBox.DaListaEstadosCivis()
        ' The extra description is shown in brackets only when it is not blank.
        Lista(CmbEstadoCivil, _ListaEstadosCivis.Select(Function(m) Tuple.Create(CObj(m.PK_EstadoCivil), m.Descricao & If(Trim(m._DescricaoExtra) <> "", " (" & m._DescricaoExtra & ")", ""))))
        _ListaTipoIdentificacao = ServicoComboBox.DaListaTipoIdentificacao()
        Lista(CmbTipoIdentificacao, _ListaTipoIdentificacao.Select(Function(m) Tuple.Create(CObj(m.PK_ME_TipoIdentificacao), m.Descricao)))
        _ListaDistritos = ServicoComboBox.DaListaDistritos()
        Lista(CmbDistrito, _ListaDistritos.Select(Function(m) Tuple.Create(CObj(m.PK_Distrito), m.Distrito)))
        Lista(CmbDeclaranteDeficiente, {Tuple.Create(CObj(1), "Sim"), Tuple.Create(CObj(2), "Não")})
        ' The income types are requested for the fixed year 2013.
        Dim tipos = New IRSService().GetListaTiposRendimentosIRS(2013)
        Lista(cmbTipoRendimentoIRS, tipos.Keys.Select(Function(k) Tuple.Create(CObj(k), tipos(k))))
        ' The bond and category lists depend on whether the person is a teacher and on the
        ' school's kind, so _Docente must be set before this runs.
        _ListaVinculos = ServicoComboBox.DaListaVinculos(_Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola)
        Lista(cmbVinculo, _ListaVinculos.Select(Function(m) Tuple.Create(CObj(m.PK_Vinculo), m.Vinculo)))
        _ListaCategorias = ServicoComboBox.DaListaCategoriasProfissionais(_Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola)
        Lista(CmbCategoriaProfissional, _ListaCategorias.Select(Function(m) Tuple.Create(CObj(m.PK_Categoria), m.Categoria)))
        _ListaCodigosGrupo = ServicoComboBox.DaListaCodigosGrupo()
        Lista(CmbCodigoGrupo, _ListaCodigosGrupo.Select(Function(m) Tuple.Create(CObj(m.PK_CodigoGrupo), m.CodGrupo & " - " & m.DescricaoGrupo)))
        ' The group code applies only to teachers. For other staff, both the combo and its caption
        ' are hidden.
        CmbCodigoGrupo.Visible = _Docente
        lblCodigoGrupo.Visible = _Docente
    End Sub

    ''' <summary>The yes/no lists of the service-time part.</summary>
    Private Sub CarregaComboBoxesTS()
        For Each c In {CmbTS_Beneficia, CmbTS_Formacao, CmbTS_Modulo}
            ' Boolean keys mean MostraCombo matches them by their text "True" or "False" against
            ' the received value.
            Lista(c, {Tuple.Create(CObj(True), "Sim"), Tuple.Create(CObj(False), "Não")})
        Next
    End Sub

    Private Sub CarregaComboConcelhos(IDDistrito As Integer, PreencheCombo As Boolean)
        ' The list is always refreshed. The combo itself is refilled only when PreencheCombo is
        ' True.
        _ListaConcelhos = ServicoComboBox.DaListaConcelhos(IDDistrito)
        If PreencheCombo Then Lista(CmbConcelho, _ListaConcelhos.Select(Function(m) Tuple.Create(CObj(m.PK_Concelho), m.Concelho)))
    End Sub

    Private Sub CarregaComboFreguesias(IDConcelho As Integer, PreencheCombo As Boolean)
        _ListaFreguesias = ServicoComboBox.DaListaFreguesias(IDConcelho)
        If PreencheCombo Then Lista(CmbFreguesia, _ListaFreguesias.Select(Function(m) Tuple.Create(CObj(m.PK_Freguesia), m.Freguesia)))
    End Sub

    Private Sub CmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbDistrito.SelectedValueChanged
        ' Ignored while Inicio is set or when nothing is selected. This keeps loading the screen
        ' from cascading reloads through the district, municipality and parish lists.
        If CmbDistrito.SelectedItem Is Nothing OrElse Inicio Then Return
        CarregaComboConcelhos(CInt(CmbDistrito.SelectedValue), True)
    End Sub

    Private Sub CmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbConcelho.SelectedValueChanged
        If CmbConcelho.SelectedItem Is Nothing OrElse Inicio Then Return
        CarregaComboFreguesias(CInt(CmbConcelho.SelectedValue), True)
    End Sub

    Private Sub chkIsentoIRS_CheckedChanged(sender As Object, e As EventArgs) Handles chkIsentoIRS.CheckedChanged
        ' The income-type list is visible only while the exemption box is ticked.
        cmbTipoRendimentoIRS.Visible = chkIsentoIRS.Checked
    End Sub

#End Region

#Region "Partes do processo"

    ''' <summary>A value as the screen shows it: dates day first, numbers with the invariant point, empty for none.</summary>
    Private Shared Function Texto(v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        ' Dates come out day first, for example "dd-MM-yyyy".
        If TypeOf v Is Date Then Return CDate(v).ToString("dd-MM-yyyy")
        ' Numbers use the invariant culture, so 12.5 gives "12.5" on any server. Booleans are not
        ' IFormattable and fall through to CStr, which gives "True" or "False".
        If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
        Dim d As Date
        ' Text in the form yyyy-MM-ddTHH:mm:ss is rewritten day first. This lets a received date
        ' compare equal to the same stored date.
        If Date.TryParseExact(CStr(v), "yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d.ToString("dd-MM-yyyy")
        Return CStr(v)
    End Function

    ''' <summary>The column as received and as this school has it; True when they differ.</summary>
    Private Function Difere(Coluna As String, ByRef Recebido As String, ByRef Atual As String) As Boolean
        ' This school's Pessoal row is read on the first comparison only and reused for every
        ' later field.
        If Not _AtualLido Then
            Dim dt = InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "SELECT * FROM Pessoal WHERE PK_Pessoal = @pk", InovarMais.Core.SQL.Parameter("pk", _PKPessoalAtual))
            _Atual = If(dt.Rows.Count = 0, Nothing, dt.Rows(0))
            _AtualLido = True
        End If
        Recebido = Texto(_Pes.GetColumnValue(Of Object)(Coluna))
        ' With no current row, or a column this table lacks, the current value is "". Any received
        ' non-empty value then counts as different.
        Atual = If(_Atual Is Nothing OrElse Not _Atual.Table.Columns.Contains(Coluna), "", Texto(_Atual(Coluna)))
        Return Recebido <> Atual
    End Function

    Private Sub MostraTexto(ctr As Gizmox.WebGUI.Forms.TextBox, Coluna As String)
        Dim r = "", a = ""
        Dim d = Difere(Coluna, r, a)
        ctr.Text = r
        If d Then AplicaEstiloTextBox(ctr, a)
    End Sub

    Private Sub MostraTexto(ctr As Gizmox.WebGUI.Forms.MaskedTextBox, Coluna As String)
        Dim r = "", a = ""
        Dim d = Difere(Coluna, r, a)
        ctr.Text = r
        If d Then AplicaEstiloTextBox(ctr, a)
    End Sub

    Private Sub MostraCheck(ctr As Gizmox.WebGUI.Forms.CheckBox, Coluna As String)
        Dim r = "", a = ""
        Dim d = Difere(Coluna, r, a)
        ' A received "True" or "1" ticks the box. Anything else, including empty, leaves it clear.
        ctr.Checked = r = "True" OrElse r = "1"
        ' A missing received value against a current False is not flagged, since both show an
        ' unticked box.
        If d AndAlso Not (r = "" AndAlso a = "False") Then AplicaEstiloCheckBox(ctr)
    End Sub

    Private Sub MostraCombo(ctr As Gizmox.WebGUI.Forms.ComboBox, Coluna As String)
        Dim r = "", a = ""
        Dim d = Difere(Coluna, r, a)
        Dim dv = TryCast(ctr.DataSource, DataView)
        ' The received key is matched by its Texto form against each row's ID. An empty or
        ' unmatched key clears the selection.
        Dim item = If(dv Is Nothing OrElse r = "", Nothing, dv.Table.Rows.Cast(Of DataRow).FirstOrDefault(Function(x) Texto(x("ID")) = r))
        If item Is Nothing Then ctr.SelectedIndex = -1 Else ctr.SelectedValue = item("ID")
        If d Then
            Dim atual = If(dv Is Nothing, Nothing, dv.Table.Rows.Cast(Of DataRow).FirstOrDefault(Function(x) Texto(x("ID")) = a))
            ' The tooltip shows the current value's description when it is in the list. Otherwise
            ' it shows the raw stored key.
            AplicaEstiloComboBox(ctr, If(atual Is Nothing, a, CStr(atual("Descricao"))))
        End If
    End Sub

    ''' <summary>Fills a grid from received rows: one value per column, in the columns' order.</summary>
    Private Shared Sub Linhas(Of T As {SubSonic.ActiveRecord(Of T), New})(dg As Gizmox.WebGUI.Forms.DataGridView, Lista As IEnumerable(Of T), ParamArray Colunas As String())
        dg.Rows.Clear()
        For Each l In Lista
            ' An empty column name gives an empty cell for the caller to fill afterwards. Each
            ' grid row keeps its received record in Tag.
            dg.Rows(dg.Rows.Add(Colunas.Select(Function(c) If(c = "", CObj(""), CObj(Texto(l.GetColumnValue(Of Object)(c))))).ToArray)).Tag = l
        Next
    End Sub

    Private Sub TrataProfissional()
        MostraCombo(cmbVinculo, "Vinculo")
        MostraCombo(CmbCategoriaProfissional, "FK_CategoriaProfissional")
        MostraCombo(CmbCodigoGrupo, "FK_CodigoGrupo")
        MostraTexto(txtIndice, "Indice")
        MostraTexto(txtIndiceRemunTransitoria, "Indice_RemunTransitorio")
        MostraTexto(txtDataPosicaoTransitoria, "Data_RemuneracaoTransitoria")
        MostraTexto(txtPosicaoTransitoria, "Remuneracao_Transitoria")
        Linhas(DGTabelaRemuneratoria, _PesEsc, "Posicao_Remuneratoria", "Escalao", "Anos", "Indice", "Vencimento", "DataAlteracao", "DataMudanca", "Pk_PessoalEscaloes", "FK_Escalao")
    End Sub

    Private Sub TrataFiscal()
        MostraCheck(chkIsentoIRS, "Isento_IRS")
        MostraCombo(cmbTipoRendimentoIRS, "TipoRendimento_IRS")
        MostraTexto(TxtTaxaIRS, "TaxaIRS")
        MostraTexto(TxtNumeroTitulares, "TitularesIRS")
        MostraTexto(TxtNumeroDependentes, "TotalDependentes")
        MostraTexto(TxtNumeroDependentesDeficientes, "DependentesDeficientes")
        MostraCombo(CmbDeclaranteDeficiente, "DeclaranteDeficiente")
        MostraTexto(txtIban, "IBAN")
        MostraTexto(TxtNIB, "NIB")
        MostraTexto(txtSwift, "Codigo_SWIFT")
        MostraTexto(txtNumeroSS, "NumeroSS_DescontaCGA")
        MostraTexto(txtCGA, "DescontoEntidade_CGA")
        MostraTexto(txtSS, "DescontoEntidade_SS")
        MostraTexto(txtRendimento, "Rendimento_Agregado")
        MostraTexto(txtRendimento_Escalao, "Rendimento_Escalao")
        MostraTexto(txtEscalao, "Escalao_Subsidio")
        MostraCheck(ckbGravidez, "Situacao_Gravidez")
        MostraCheck(ckbRegimeMonoparental, "Regime_Monoparental")
        Linhas(DGDescontos, _PesDescontos, "NumBeneficiario", "DescricaoDesconto", "Valor_Percentagem", "Data_Limite", "Pk_PessoalDescontos")
        ' The two empty columns are the check boxes, filled from the records in the loop below.
        Linhas(DGDescendentes, _PesDescendentes, "Data_Nascimento", "Idade_Filho", "Nome_Descendente", "", "", "Pk_PessoalDescendentes")
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGDescendentes.Rows
            Dim d = CType(r.Tag, PessoalDescendente)
            r.Cells(dgckbDeficiente.Name).Value = Texto(d.GetColumnValue(Of Object)("Filho_Deficiente")) = "True"
            r.Cells(dgckbAbonar.Name).Value = Texto(d.GetColumnValue(Of Object)("Abono_Familia")) = "True"
        Next
    End Sub

    Private Sub TrataCurriculo()
        Linhas(DGAccoesFormacao, _PesCurriculo, "Ano", "Formacao", "", "Horas", "Creditos", "Pk_RegBioAccaoFormacao")
    End Sub

    Private Sub TrataHabilitacoes()
        Linhas(DGHabilitacoesAcademicas, _PesHabilitacoes, "Habilitacao", "TipoEnsino", "Instituicao", "Curso", "Classificacao", "DataConclusao", "Pk_PessoalHabilitacoes")
    End Sub

    Private Sub TrataEstagios()
        Linhas(DGEstagios, _PesEstagios, "TipoEstagio", "Designacao", "Classificacao", "Conclusao", "Data_DR", "Entidade", "Pk_PessoalEstagio", "FK_TipoEstagio")
    End Sub

    Private Sub TrataAvalDesempenho()
        ' The last column, whether the evaluation counts for the step, is filled only for records
        ' present in _DictAvalDesempMobEsc. Others stay empty.
        Linhas(DGAvaliacao, _PesAvalDesempenho, "_AnoLetivo", "_Avaliacao", "_DataAvaliacao", "_AvaliacaoQuantitativa", "_EscalaoAtual", "")
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGAvaliacao.Rows
            Dim a = CType(r.Tag, PessoalAvaliacaoDesempenho)
            If _DictAvalDesempMobEsc.ContainsKey(a) Then r.Cells(dgtAvalMobiliza.Name).Value = _DictAvalDesempMobEsc(a)
        Next
    End Sub

    Private Sub TrataAulasObservadas()
        Linhas(DGAulas, _PesAulasObservadas, "_DataObservacao", "_EscalaoObservacao", "", "_MobilizaEscalaoObservacao", "_OutrasObservacoes", "_DataDispensado")
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In DGAulas.Rows
            ' The exemption flag is shown as a check box, ticked only when its text is "True".
            r.Cells(dgtCkDispensadoAula.Name).Value = Texto(CType(r.Tag, PessoalAulasObservada).GetColumnValue(Of Object)("_DispensadoObservacao")) = "True"
        Next
    End Sub

    Private Sub TrataTempoServico()
        MostraTexto(txtP1, "_NumDias1P")
        MostraTexto(txtP2, "_NumDias2P")
        MostraTexto(txtTrans, "_NumDiasTrans")
        MostraTexto(txtArt74, "_NumDiasArt74")
        MostraCombo(CmbTS_Beneficia, "_BeneficiaDL74")
        MostraCombo(CmbTS_Formacao, "_FormacaoB18002577F")
        MostraTexto(txtDataB18002577F, "_DataB18002577F")
        MostraCombo(CmbTS_Modulo, "_CumpreModuloArt37ECD")
        MostraTexto(txtTS_DiasRemanescentes, "_DiasRemanConcReposicao")
        MostraTexto(txtTS_ListaProgressao, "_DiasEmListaProg57Esc")
        MostraTexto(txtTS_Descongel, "_DiasNaoUtilDescong")
        Linhas(DGTempoServico, _PesTempoServico, "AnoDescricao", "DataInicio", "DataFim", "Tempo_Decorrido", "Tempo_Descontar", "Antiguidade", "Aposentacao", "Progressao", "Escola",
               "ConcursoAntes", "ConcursoDepois", "PK_PessoalTempoServico")
    End Sub

    Private Sub TrataDocumentos()
        Linhas(DGDocumentos, _PesDocumentos, "DataDocumento", "Entidade", "Descricao")
    End Sub

#End Region

    ''' <summary>Takes in the ticked parts of the received record (all of it for a person new to the school) and tells the host.</summary>
    Private Sub btAceitarPedido_Click(sender As Object, e As EventArgs) Handles btAceitarPedido.Click
        Dim partes As New List(Of String)
        For Each p In {Tuple.Create(chkAceitarIdentificacao, "Identificacao"), Tuple.Create(chkAceitarProfissional, "Profissional"), Tuple.Create(chkAceitarFiscal, "Fiscal"),
                       Tuple.Create(chkAceitarTempoServico, "TempoServico"), Tuple.Create(chkAceitarCurriculo, "Curriculo"), Tuple.Create(chkAceitarHabilitacoes, "Habilitacoes"),
                       Tuple.Create(chkAceitarEstagios, "Estagios"), Tuple.Create(chkAceitarAvalDesempenho, "AvalDesempenho"), Tuple.Create(chkAceitarAulasObservadas, "AulasObservadas"),
                       Tuple.Create(chkAceitarDocumentos, "Documentos")}
            If p.Item1.Checked Then partes.Add(p.Item2)
        Next
        ' An empty selection is refused only for a person this school already has. For a new
        ' person (_PKPessoalAtual = 0), everything is taken in with no part ticked.
        If partes.Count = 0 AndAlso _PKPessoalAtual <> 0 Then
            MyMsg.W("Não indicou nenhuma parte do processo para aceitar")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' The key returned replaces _PKPessoalAtual. For a new person, this is the key of the row
        ' just created.
        _PKPessoalAtual = sUtilTransf.AceitaProcessoTransferido(_PKPedido, _PKPessoalAtual, _dtoImportacao._ImportarRegisto, partes, _LogUser)
        Cursor = Cursors.Default
        ' The host is told the data was saved only after the acceptance call returns. An exception
        ' from it skips this event.
        RaiseEvent GravouDados(True)
    End Sub

End Class
