' Loads one employee's identification, fiscal, family-subsidy and professional-activity data into
' the tab's controls, and fills the grids of update requests and training actions. PopulateForm is
' the entry point: it stores the given objects in fields, then calls the grid fillers, which read
' _IdFuncionario, so that field is set first. Inicio is True for the whole load and is set back to
' False only at the end. The training grid keeps each row's object in its Tag, and DaTotalCreditos
' reads the credits back from those Tags.
Imports i9gui = Gizmox.WebGUI.Forms
Imports InovarDiretorApi
Imports InovarMais.Core.Crypto
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports Newtonsoft.Json
Imports PdfSharp.Pdf.Security
Imports Relatorios.Pessoal
Imports System.Drawing
Imports System.Web
Imports System.Windows.Forms

Partial Public Class TabAtualizacaoDados
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

#Region "Função para Carregar Dados"
    ''' <summary>
    ''' Grupo and NomeDescritivo return fixed text for the IConfigureAccess contract.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Identificação"
        End Get
    End Property

    ''' <summary>
    ''' Combos are loaded before any SelectedValue is assigned, so that the stored keys can match
    ''' items already in the lists.
    ''' </summary>
    Public Sub PopulateForm(ByVal IDFuncionario As Integer,
                            ByVal Identificacao As InovarServices.DALDTOs.DTODadosFuncIdentificacao,
                            ByVal Fiscal As InovarServices.DALDTOs.DTODadosFuncFiscaisBancarios,
                            ByVal dadosSubsidioFamiliar As InovarServices.DALDTOs.DTOPessoalSubsidioFamiliar,
                            ByVal dtoAtiv As InovarServices.DALDTOs.DTODadosFuncActivProfissional,
                            ByVal AlteracaoPeloProprio As Boolean)

        _IdFuncionario = IDFuncionario
        Inicio = True
        FillSubmissoes()
        CarregaComboBoxes()
        'DadosPessoais
        _Identificacao = Identificacao
        _Fiscal = Fiscal
        _dadosSubsidioFamiliar = dadosSubsidioFamiliar
        _dtoAtiv = dtoAtiv
        _AlteracaoPeloProprio = AlteracaoPeloProprio
        _LogUser = UserHelper.LogUtilizadorIP
        ' The attachment lists are emptied on every load, so entries from an earlier call do not
        ' remain.
        _dtoAnexos.Clear()
        _AnexosCurriculos.Clear()
        With _Identificacao
            ' Trim lets "S " count as teacher, and any other value, blank included, gives False.
            If Trim(.Docente) = "S" Then
                _Docente = True
            Else
                _Docente = False
            End If

            CmbEstadoCivil.SelectedValue = .FK_EstadoCivil
            CmbTipoIdentificacao.SelectedValue = .FK_TipoIdentificacao

            TxtNumeroIdentificacao.Text = .NumeroIdentificacao
            TxtDataEmissao.Text = .DataEmissaoIdentificacao
            TxtDataValidade.Text = .DataValidadeIdentificacao
            ChkNaoAplicavel.Checked = .ValidadeTipoIdentNaoAplica

            CmbDistrito.SelectedValue = .FK_Distrito

            ' The county list is reloaded for the district before its value is selected, because
            ' the county key can only match items of that district.
            CarregaComboConcelhos(.FK_Distrito)
            CmbConcelho.SelectedValue = .FK_Concelho

            ' The parish list is likewise reloaded for the chosen county before a parish is
            ' selected.
            CarregaComboFreguesias(.FK_Concelho)
            CmbFreguesia.SelectedValue = .FK_Freguesia

            txtFiliacao1.Text = ._Filiacao1
            txtFiliacao2.Text = ._Filiacao2

            TxtMorada.Text = .Morada
            ' Only a postal-code key is stored, so the lookup supplies the CP4, CP3 and locality
            ' parts shown in three boxes.
            Dim dtoCP = ServicoUtil.DaDadosCodigoPostal(.FK_CodigoPostal)
            TxtCP4.Text = dtoCP.CP4
            TxtCP3.Text = dtoCP.CP3
            TxtCPLocalidade.Text = dtoCP.Localidade
            TxtTelefone.Text = .Telefone
            TxtTelemovel.Text = .Telemovel
            TxtEmail.Text = .E_Mail

            txtTelemovelInst.Text = ._TelemovelInstitucional
            txtEmailInst.Text = ._EmailInstitucional
        End With
        With dtoAtiv
            txtDescricaoRegCrim.Text = ._RegCriminalDescricao
            mskDataEmissaoRegCrim.Text = ._RegCriminalDataEmissao
            mskDataValidadeRegCrim.Text = ._RegCriminalDataValidade
            ' The view button starts enabled and is disabled only for base-type users.
            btVerAnexo.Enabled = True
            If UserHelper.TipoUtilizadorProgramaInovar_Base = True Then
                btVerAnexo.Enabled = False
            End If
            lblAnexo.Text = "Sem Anexo "
            If _dtoAtiv._FKAnexoRegistoCriminal > 0 Then
                lblAnexo.ForeColor = Color.Green
                lblAnexo.Text = "Ver Anexo "
                ToolTip1.SetToolTip(lblAnexo, "Clique para ver o anexo atual")
            End If
        End With
        ' Validators are set before the text is assigned, so the decimal rule applies to the
        ' loaded values too.
        txtRendimento.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRendimento_Escalao.Validator = Utils.PositiveAndNegativeDecimal_V2
        TxtTaxaIRS.Validator = Utils.PositiveAndNegativeDecimal_V2

        With _Fiscal
            TxtNumeroDependentes.Text = .TotalDependentes
            TxtNumeroDependentesDeficientes.Text = .DependentesDeficientes
            TxtNumeroTitulares.Text = .TitularesIRS
            TxtTaxaIRS.Text = .TaxaIRS
            chkIsentoIRS.Checked = .Isento_IRS
            cmbTipoRendimentoIRS.SelectedValue = .TipoRendimento_IRS

            ' The combo uses 1 for yes and 2 for no: DeclaranteDeficiente True gives 1, and False
            ' leaves 2.
            CmbDeclaranteDeficiente.SelectedValue = 2
            If .DeclaranteDeficiente Then
                CmbDeclaranteDeficiente.SelectedValue = 1
            End If

            txtIban.Text = .IBAN
            txtSwift.Text = .Codigo_SWIFT
        End With
        With _dadosSubsidioFamiliar
            txtRendimento.Text = .Rendimento_Agregado
            txtRendimento_Escalao.Text = .Rendimento_Escalao
            txtEscalao.Text = .Escalao_Subsidio

            ckbRegimeMonoparental.Checked = .Regime_Monoparental
            ckbGravidez.Checked = .Situacao_Gravidez
        End With

        CarregaDescendentes()
        FillDGAccoesFormacao()
        Inicio = False
    End Sub
    ''' <summary>
    ''' Lists the update requests for this employee, newest submission first, and keeps each request
    ''' object in its row Tag.
    ''' </summary>
    Private Sub FillSubmissoes()
        DGSubmissoes.Clear
        Dim sourceFK = _IdFuncionario
        Dim srv = sAtualDados
        Dim listaSources = _
        srv.GetPedidoAtualizacaoDados(0, sourceFK, New Date(1900,1,1))
        For Each dto In listaSources.OrderByDescending(Function(x) x._DataSubmissao)
            ' Entries whose key is 0 get no row.
            If dto._PKAtualizacaoDados = 0 Then Continue For

            DGSubmissoes.Rows.Add(
            dto._DataSubmissao, dto._DadosForamAtualizados, ImgVer)

            Dim row = DGSubmissoes.LastRow()
            row.Tag = dto

            ' Treated requests get a tooltip with the date only: "Recusado em" when a refusal
            ' reason is present, and otherwise "Tratado em".
            If dto._DadosForamAtualizados Then
                If Trim(dto._MotivoRecusouPedido) <> "" Then
                    row.Cells(dgtChkTratado.Name).ToolTipText = "Recusado em " & dto._DataAtualizouDados.Date
                Else
                    row.Cells(dgtChkTratado.Name).ToolTipText = "Tratado em " & dto._DataAtualizouDados.Date
                End If
            End If

            row.Cells(dgtImagemVerPedido.Name).ToolTipText = "clique para ver os detalhes do pedido."

            ' Any request with a refusal reason has its treated cell painted OrangeRed.
            If Trim(dto._MotivoRecusouPedido) <> "" Then
                row.Cells(dgtChkTratado.Name).Style.BackColor = Color.OrangeRed
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the training-action grid, showing "..." in the attachments column when an action
    ''' has at least one attachment. It then wraps and resizes the rows and refreshes the credit
    ''' total.
    ''' </summary>
    Private Sub FillDGAccoesFormacao()
        Dim lista = ServicoPessoal.DaListaPessoalAccaoFormacao(_IdFuncionario)
        DGAccoesFormacao.Clear
        For Each dto In lista
            Dim txtAnexos = ""
            If dto.Anexos_AccaoFormacao.Count > 0 Then
                txtAnexos = "..."
            End If

            DGAccoesFormacao.Rows.Add(
            dto.Ano,
            dto.Formacao,
            txtAnexos,
            dto.Horas,
            dto.Creditos,
            dto.PK_RegBioAccaoFormacao)

            Dim row = DGAccoesFormacao.LastRow
            row.Tag = dto
            DGAccoesFormacao.Columns(dgtAnexosAccao.Name).ToolTipText = "Anexos"
        Next
        DGAccoesFormacao.RowsDefaultCellStyle.WrapMode = i9gui.DataGridViewTriState.[True]
        DGAccoesFormacao.AutoResizeRows
        DaTotalCreditos()
    End Sub
    ''' <summary>
    ''' Adds the Creditos of each row's Tag object and shows the sum rounded to two places. For
    ''' example, rows with 1.5 and 2.25 give 3.75, and an empty grid shows "0" without looping.
    ''' </summary>
    Private Sub DaTotalCreditos()
        If DGAccoesFormacao.Rows.Count = 0 Then
            TxtTotalCreditos.Text = "0"
            Exit Sub
        End If
        Dim total As Double = 0
        For Each dgRow As i9gui.DataGridViewRow In DGAccoesFormacao.Rows
            Dim dto As DTOPessoalAccaoFormacao = dgRow.Tag
            total += dto.Creditos
        Next
        TxtTotalCreditos.Text = GLOBAL_.UtilService.Arredonda(total, 2)
    End Sub
#End Region


End Class
