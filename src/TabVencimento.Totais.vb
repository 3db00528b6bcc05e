Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_.UtilService
Imports ManageExcel

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess


#Region "Declarações"

    'Vars de Documentos de Vencimento


#End Region


    Private Sub ActualizaDescontos()
        ' A zero full-time schedule is replaced by 1, so the social security calculation never
        ' receives 0 for HorarioCompleto.
        Dim HorarioCompleto As Double = VencDadosFunc.Horario_Completo
        If HorarioCompleto = 0 Then
            HorarioCompleto = 1
        End If

        ' Occurrence index per FK_Desconto among the general deduction rows so far: the first row
        ' of a given FK_Desconto gets 0, the second 1, the third 2. CalculaDesconto_Geral receives
        ' this index.
        Dim DescontosAplicados As New Dictionary(Of Integer, Integer)

        Dim DescontoAtivo As New List(Of Integer)

        'Incluir na contagem dos descontos os não activos para depois os descontos Gerais / Específicos só serem aplicados uma vez por mês, se por ventura tiverem 2 descontos do mesmo tipo sem "data limite" ou se estiver definido na ficha de funcionario e depois ainda na ficha de vencimento não iremos aplicar ou o 1º ou o 2º desconto pois irá de encontro à data limite.
        DescontoAtivo.Add(-1)

        Dim dAno As Integer

        Dim dataLimite As String = ""

        dAno = cmbAno.SelectedValue

        ' Only months 1 to 12 get an end-date reference. For any higher month, dataLimite stays
        ' empty and no end date is checked below.
        If cmbMes.SelectedValue <= 12 Then
            ' First day of the chosen month as dd-MM-yyyy, with a zero added below 10: month 3 of
            ' year Y gives "01-03-Y", month 11 gives "01-11-Y".
            dataLimite = "01-" & If(cmbMes.SelectedValue >= 10, "", "0") & cmbMes.SelectedValue & "-" & dAno
        End If


        Dim DTO As DTOVencimentoDesconto

        Dim ListaDescIRS As New List(Of DTOVencimentoDescontoIRSRetroDetail)
        Dim ListaIRSSuplementar As New List(Of DTOVencimentoDescIRSRetroSuplDetail)

        ' Type 9 rows are set to 0 before any recalculation. A type 9 row whose general
        ' calculation returns Nothing therefore ends at 0, not at its old value.
        If VencDescontos IsNot Nothing AndAlso VencDescontos.Count > 0 Then
            For Each r As DataGridViewRow In DGDescontos.Rows
                DTO = CType(r.Tag, DTOVencimentoDesconto)
                If DTO.Tipo_Desconto = 9 Then
                    'Impostos Portugal - IRS retido do vencimento base (SFN) pelo que fica sempre a 0 o abatimento.
                    DTO.Valor_Desconto = 0
                End If
            Next
        End If

        ' Each branch writes the new values onto the DTO already in the row's Tag, so fields the
        ' calculation does not return are kept.
        For Each R As DataGridViewRow In DGDescontos.Rows
            DTO = CType(R.Tag, DTOVencimentoDesconto)

            Dim DTOTEMP As DTOVencimentoDesconto = Nothing

            Select Case DTO.Tipo_Desconto
                'Case 1,2, abatido do SFN quando importado
                Case 3, 33
                    'Subsidio alimentação - item "3" - ADSE da Administração Publica
                    DTOTEMP = ServicoVencimento.CalculaDesconto_ADSE(VencDadosFunc.PK_Vencimento, cmbAno.SelectedValue, cmbMes.SelectedValue, UserHelper.IDDaEscola, FK_Pessoal, VencAbonos, VencGeral, DTO.Tipo_Desconto, False)

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto
                    DTO._ValorDescontoDaEntidade = DTOTEMP._ValorDescontoDaEntidade
                    DTO.DTO_DescADSE = DTOTEMP.DTO_DescADSE

                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO
                Case 4
                    'Subsidio CGA- Associação Mutualista
                    DTOTEMP = ServicoVencimento.CalculaDesconto_CGA(UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencDadosFunc.PK_Vencimento, VencAbonos, VencGeral, UserHelper.EscolaMultiMoeda)

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto
                    DTO._ValorDescontoDaEntidade = DTOTEMP._ValorDescontoDaEntidade
                    DTO.DTO_DescCGA = DTOTEMP.DTO_DescCGA
                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO

                Case 5 'IRS Retido na Fonte
                    ' Without details on this row, ListaDescIRS is whatever it already holds: the
                    ' list from an earlier type 5 row, or the empty list.
                    If DTO.DTO_DescIRS._LdtoRetroIRSDetalhes IsNot Nothing Then
                        ListaDescIRS = DTO.DTO_DescIRS._LdtoRetroIRSDetalhes
                    End If

                    DTOTEMP = ServicoVencimento.CalculaDesconto_IRS(VencDadosFunc.PK_Vencimento, UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencDadosFunc.Vencimentos_Base, VencDadosFunc.Vencimento_Horario, VencAbonos, VencRubricaPrincipal, VencSFN, VencCessFuncoes, ListaDescIRS, VencSubRefeicao, 0, VencGeral)
                    Dim dtoIRSs As New TabelasIRSService
                    ' The check runs before the values are copied, so the row takes DTOTEMP as it
                    ' stands after the check.
                    dtoIRSs.CheckIRSVencPartidosJaGravados(DTOTEMP, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral)

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO.TaxaIRS_Retroactivo = DTOTEMP.TaxaIRS_Retroactivo
                    DTO.TaxaIRS_Vencimento = DTOTEMP.TaxaIRS_Vencimento
                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto
                    DTO.DTO_DescIRS = DTOTEMP.DTO_DescIRS

                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO

                Case 555 'IRS Suplementar agora a 555
                    If DTO.DTO_DescIRSSuplementar._LDTOIRSRetroDetail IsNot Nothing Then
                        ListaIRSSuplementar = DTO.DTO_DescIRSSuplementar._LDTOIRSRetroDetail
                    End If

                    DTOTEMP = ServicoVencimento.CalculaDesconto_IRSSuplementar(VencDadosFunc.PK_Vencimento, UserHelper.IDDaEscola, FK_Pessoal, cmbAno.SelectedValue, cmbMes.SelectedValue, VencGeral, VencGeral.Vencimentos_Descontos, UserHelper.LogUtilizadorIP, ListaIRSSuplementar, UserHelper.EscolaMultiMoeda, False)

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto
                    DTO.DTO_DescIRSSuplementar = DTOTEMP.DTO_DescIRSSuplementar

                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO

                Case 12
                    'Segurança Social
                    DTOTEMP = ServicoVencimento.CalculaDesconto_SS(UserHelper.IDDaEscola, FK_Pessoal, VencDadosFunc.PK_Vencimento, cmbAno.SelectedValue, cmbMes.SelectedValue, VencAbonos, VencSFN, VencRubricaPrincipal, VencParentalidade, VencCessFuncoes, VencGeral, VencDadosFunc.Vencimento_Horario, HorarioCompleto, txtVencimento.Text, Me.PessoalDocente)

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto
                    DTO._ValorDescontoDaEntidade = DTOTEMP._ValorDescontoDaEntidade
                    DTO.DTO_DescSS = DTOTEMP.DTO_DescSS

                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO

                Case 80 'INSS Angola
                    DTOTEMP = New VencimentosAngolaService().CalculaDesconto_INSS(FK_Pessoal, DTO.FK_Desconto, DTO._FKPessoalDesconto, VencAbonos)

                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ObservacoesVencDesconto = DTOTEMP._ObservacoesVencDesconto
                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO

                Case 100 'IRT Angola
                    DTOTEMP = New VencimentosAngolaService().CalculaDesconto_IRT(UserHelper.IDDaEscola, cmbAno.SelectedValue, VencAbonos, DTO.FK_Desconto, VencGeral.Vencimentos_DadosFunc.FK_Vinculo, UserHelper.EscolaPortuguesaCaboVerde)

                    DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ObservacoesVencDesconto = DTOTEMP._ObservacoesVencDesconto
                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO

                Case 130, 140, 150 'Versão VB Portugal
                    'Versão Portugal - Vencimento Base - Equivale ao rendimento sujeito a descontos do SFN (Snon) - Não inclui Subsídios de Natal e Férias
                    Dim DescontoVB As Double = 0.0
                    ' The employee's stored value is divided by 100 and rounded to 5 places, so 11
                    ' becomes 0.11 and 23.75 becomes 0.2375. Each type reads a different deduction
                    ' code: 130 reads 21, 140 reads 2, 150 reads 1.
                    Select Case DTO.Tipo_Desconto
                        Case 130
                            DescontoVB = Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(FK_Pessoal, 21, cmbAno.SelectedValue, cmbMes.SelectedValue) / 100, 5)
                        Case 140
                            DescontoVB = Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(FK_Pessoal, 2, cmbAno.SelectedValue, cmbMes.SelectedValue) / 100, 5)
                        Case 150
                            DescontoVB = Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(FK_Pessoal, 1, cmbAno.SelectedValue, cmbMes.SelectedValue) / 100, 5)
                    End Select

                    DTOTEMP = New VencimentosAngolaService().CalculaDesconto_ContribuicoesSociaisPortugal(VencGeral, UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, DTO.Tipo_Desconto, DescontoVB, DTO._TaxaPT)

                    DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                    DTO._ObservacoesVencDesconto = DTOTEMP._ObservacoesVencDesconto

                    'Impostos Portugal
                    DTO._IncidenciaVBPT = DTOTEMP._IncidenciaVBPT
                    DTO._DescontoVBPT = DTOTEMP._DescontoVBPT
                    DTO._EntidadeVBPT = DTOTEMP._EntidadeVBPT

                    R.Cells(1).Value = DTOTEMP.Valor_Desconto
                    R.Tag = DTO


                Case Else

                    '1 - 2 -	7 - 8 - 9 - 10 - Contribuição de acordo com o escalão (calcular outra altura)
                    'o valor é calculado de acordo com o NºGeral que é atribuido ao "Fk_Desconto", mas o "FKPessoalDesconto" é atribuido apenas o 1º só para não gravar vários descontos seguidos com os dois campos iguais
                    'e como normalmente o "FKPessoalDesconto" é 0 por defeito então este código verifica se um determinado desconto já foi gravado no determinado mês a determinado professor
                    '        Ex - se duas pessoas da fac. dos descontos para uma entidade, apenas uma irá descontar para essa entidade
                    '            Ex- (Fk de pessoal, FkDesconto) 
                    '                      DescontoX (1,2), (1,6), (1,2)-->(2,2), (2,3), (1,6), (1,9) 

                    'como o "FKPessoalDesconto" é 0 por defeito então este código verifica se um determinado desconto já foi gravado no determinado mês a determinado professor
                    'e se já foi então temos de ignorar esse desconto, o "FK_Pessoal" é usado para ver se o desconto já foi aplicado nesta folha de vencimentos ou em alguma outra de outro professor

                    If Not DescontosAplicados.ContainsKey(DTO.FK_Desconto) Then
                        DescontosAplicados.Add(DTO.FK_Desconto, 0)
                    Else
                        DescontosAplicados(DTO.FK_Desconto) += 1 'Incrementa mais um
                    End If


                    Dim NrDescontoProcurado As Integer = DTO.FK_Desconto

                    'Verifica se os descontos que estão tb na Ficha de desconto do Prof e se essa data limite foi atingida
                    Dim DtoPessoalDesc As DTOPessoalDescontos = Nothing
                    ' A row linked to a personnel deduction record is matched by that record's
                    ' key. Otherwise the first record with the same FK_Desconto and FKTipoDesconto
                    ' other than 2 is used. ListaOutrosDescontosPessoal must be set whenever such
                    ' rows exist.
                    If DTO._FKPessoalDesconto > 0 Then
                        DtoPessoalDesc = ListaOutrosDescontosPessoal.Find(Function(ds) ds.PK_PessoalDesconto = DTO._FKPessoalDesconto)
                    Else
                        DtoPessoalDesc = ListaOutrosDescontosPessoal.Find(Function(ds) ds.FK_Desconto = NrDescontoProcurado AndAlso (ds.FKTipoDesconto <> 2)) '2 Para de beneficios e o outro normal de debitos
                    End If

                    'Encontrou o desconto na ficha de pessoal
                    If DtoPessoalDesc IsNot Nothing Then

                        'Tem data limite de final do desconto
                        If dataLimite <> "" And DtoPessoalDesc.Data_Limite.Length > 5 Then

                            Dim dataToCompare As Date = CDateMinha(DtoPessoalDesc.Data_Limite)

                            Dim dataExtraida As Date = CDateMinha(dataLimite)

                            'Se a data limite é menor que a Data Extraída do ano e do mês então não é preciso calcular ou sugerir o desconto
                            If (dataToCompare < dataExtraida) Then
                                ' Leaves the Select without recalculating, so the row keeps its
                                ' current value and Tag.
                                Exit Select
                            End If
                        End If

                        DescontoAtivo.Add(DtoPessoalDesc.PK_PessoalDesconto)
                    End If


                    DTOTEMP = ServicoVencimento.CalculaDesconto_Geral(VencDadosFunc.PK_Vencimento, cmbAno.SelectedValue, cmbMes.SelectedValue, FK_Pessoal, DTO.FK_Desconto, DTO._FKPessoalDesconto, VencAbonos, VencGeral, VencDadosFunc.Vencimentos_Base, VencDescontos, DescontosAplicados(DTO.FK_Desconto))

                    ' When the service returns Nothing, only type 9 rows are set to 0. Other rows
                    ' keep their previous value.
                    If DTOTEMP IsNot Nothing Then
                        DTO._ValorIncidenciaDesconto = DTOTEMP._ValorIncidenciaDesconto
                        DTO.Valor_Desconto = DTOTEMP.Valor_Desconto
                        DTO._ValorDescontoDaEntidade = DTOTEMP._ValorDescontoDaEntidade

                        R.Cells(dgtValorDesconto.Name).Value = DTOTEMP.Valor_Desconto
                    Else 'Devido a ter uma regra de não calcular o "IRS Retido no Vencimento" quando a Taxa é "X" pelo Votação Final Global
                        If DTO.Tipo_Desconto = 9 Then
                            DTO.Valor_Desconto = 0
                            R.Cells(dgtValorDesconto.Name).Value = 0
                        End If
                    End If

                    R.Tag = DTO

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Totals are summed from the row Tags, not from the cell text. Rounding to 2 places happens
    ''' once, after summing. For example, allowances of 1500.00 and deductions of 412.35 show
    ''' 1087.65 to receive.
    ''' </summary>
    Private Sub ActualizaTotais(MexeuDescontos As Boolean)
        Dim AbMoeda As Double = 0
        Dim DescMoeda As Double = 0

        Dim DTO As DTOVencimentoAbono

        For Each r As DataGridViewRow In DGAbonos.Rows
            DTO = r.Tag
            AbMoeda += DTO.Valor_Abono
        Next

        Dim DTO2 As DTOVencimentoDesconto

        For Each r As DataGridViewRow In DGDescontos.Rows
            DTO2 = r.Tag
            DescMoeda += DTO2.Valor_Desconto
        Next

        txtValorTotal_Abonos.Text = FormatarTexto2CasaDecimais(Arredonda(AbMoeda, 2))
        txtValorTotal_Descontos.Text = FormatarTexto2CasaDecimais(Arredonda(DescMoeda, 2))

        txtTotalReceber.Text = FormatarTexto2CasaDecimais(Arredonda(AbMoeda - DescMoeda, 2))


        ' Only the allowance total is stored back on VencDadosFunc.
        VencDadosFunc.Total_Abonos = Arredonda(AbMoeda, 2)

        ' A payslip not yet saved (PK_Vencimento 0) is neither flagged for recalculation nor
        ' marked dirty.
        If VencDadosFunc.PK_Vencimento <> 0 Then

            'Alterou os Vars a então avisar para os vencimentos
            If Not MexeuDescontos Then
                btRecalcularDescontos.BackColor = System.Drawing.Color.Red
                btRecalcularDescontos.ForeColor = System.Drawing.Color.White
                btRecalcularDescontos.Tag = -1
            End If
            dirtyWarning.IsInEditMode = True 'Alterou os Vars a então avisar para os vencimentos
        End If

    End Sub

    Private Sub btNovoAbono_Click(sender As Object, e As EventArgs) Handles btNovoAbono.Click
        ' In a blocked year and month, no allowance can be added.
        If Not AnoMesBloqueado Then
            ' The allowances already shown in the grid are passed to the dialog as the ones in
            ' use.
            Dim listaAbonos As New List(Of Integer)
            For Each r As DataGridViewRow In DGAbonos.Rows
                Dim dto As DTOVencimentoAbono = CType(r.Tag, DTOVencimentoAbono)
                listaAbonos.Add(dto.FK_Abono)
            Next
            Dim pesquisa As New JListaAbonos With {.FKVencimento = VencDadosFunc.PK_Vencimento,
                                                   .DTOVencAbonos = VencAbonos,
                                                   .ListaAbonosEmUso = listaAbonos}
            ' The handler is attached before the dialog opens, so each allowance picked there goes
            ' through AdicionarRubrica.
            AddHandler pesquisa.AdicionouAbono, AddressOf AdicionarRubrica
            pesquisa.PopulateForm()
            pesquisa.ShowDialog()
        End If
    End Sub

    Private Sub AdicionarRubrica(ByVal N As DTOVencimentoAbono)
        Dim repe As Boolean = False
        ' When VencAbonos already holds this FK_Abono, the existing object is used and the list is
        ' not extended. A grid row is still added in both cases.
        For Each d As DTOVencimentoAbono In VencAbonos 'Não adiciona o mesmo desconto
            If d.FK_Abono = N.FK_Abono Then
                N = d
                repe = True
                Exit For
            End If
        Next
        If Not repe Then VencAbonos.Add(N)

        ' The third column always starts at 0. The fourth takes the allowance's current value.
        DGAbonos.Rows.Add(New Object() {N.Classificacao_Economica,
                                N.Nome_Abono,
                                0,
                                N.Valor_Abono})
        DGAbonos.LastRow.Tag = N

    End Sub

    Private Sub AdicionarDesconto(ByVal N As DTOVencimentoDesconto)
        Dim repe As Boolean = False
        For Each d As DTOVencimentoDesconto In VencDescontos 'Não adiciona o mesmo desconto
            ' Type 9 deductions are never merged with an existing one, because withholding in
            ' Portugal may appear twice. The check uses the type of the incoming deduction.
            If d.FK_Desconto = N.FK_Desconto And Not N.Tipo_Desconto = 9 Then 'Para o desconto de retenção na fonte em Portugal pode haver 2 descontos
                N = d
                repe = True
                Exit For
            End If
        Next
        ' As with allowances, the grid row is added whether or not the deduction was already in
        ' VencDescontos.
        If Not repe Then VencDescontos.Add(N)

        DGDescontos.Rows.Add(New Object() {N.Abreviatura_Desconto,
                                N.Valor_Desconto})

        DGDescontos.LastRow.Tag = N

    End Sub
End Class
