' Opens the subsidy and sickness dialogs for the year and month selected in cmbAno and cmbMes, and
' applies the totals those dialogs report back to the abono list and grid. AbrePopupSFN and
' AbreJanelaDoenca follow the same order: build a form, copy the control's shared salary state
' into it (PessoalDocente, VencDadosFunc, the Venc DTOs, DGAbonos), subscribe handlers, populate
' it, lock it when AnoMesBloqueado is set, then show it modally. The sickness form's AlterouDados
' event is handled by AlterouDadosRubricas. That handler edits the DTOVencimentoAbono objects held
' both in the grid row Tags and in VencAbonos, so the two stay in step. After each change it
' reapplies the reduction rate, refreshes discounts for unsaved salaries and recomputes totals.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports i9.Blazor.Gizmox

Partial Public Class TabVencimento
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' Chooses one of five subsidy form variants, or a fallback form, from the selected year and
    ''' month. Every variant gets the same property values and the same
    ''' AlterouDadosNatal/AlterouDadosFerias handlers; they differ only in the form class and in the
    ''' handlers wired for the obligatory/optional change events.
    ''' </summary>
    Private Sub AbrePopupSFN()
        '--subsidio de natal
        Dim f_09_2015_09_2016 As Boolean = False
        Dim f_10_2016_06_2017 As Boolean = False
        Dim f_07_2017_06_2018 As Boolean = False
        Dim f_2019_a_2021 As Boolean = False
        Dim apos_2022 As Boolean = False

        ' Year and month come straight from the combo selections; the month matters only when the
        ' year is 2015.
        Dim Ano As Integer = cmbAno.SelectedValue
        Dim mes As Integer = cmbMes.SelectedValue

        ' Worked cases: 2015 with month 10 sets the first flag; 2015 with month 8 sets none and
        ' reaches the final Else; 2014 also reaches the final Else; 2023 sets apos_2022.
        If Ano = 2015 Then
            If {9, 10, 11, 12}.Contains(mes) Then
                f_09_2015_09_2016 = True
            End If
        ElseIf Ano = 2016 Then
            f_09_2015_09_2016 = True
        ElseIf Ano = 2017 Then
            f_10_2016_06_2017 = True
        ElseIf Ano = 2018 Then
            f_07_2017_06_2018 = True
        ElseIf {2019, 2020, 2021}.Contains(Ano) Then
            f_2019_a_2021 = True
        ElseIf Ano >= 2022 Then
            apos_2022 = True
        End If

        ' Only one flag can be true, so the ElseIf chain opens exactly one dialog per call.
        If f_09_2015_09_2016 Then

            Dim TF As New JSubsidioFerias_Natal_AposSet2015
            TF.anoVencimento = cmbAno.SelectedValue
            TF.mesVencimento = cmbMes.SelectedValue
            TF.PDocente = Me.PessoalDocente
            TF.PVencBase = VencDadosFunc.Vencimento_Horario
            TF.DTO_VencSFN = Me.VencSFN
            ' AplicouTaxa is true whenever the salary data carries a non-zero
            ' Taxa_ReducaoSalarial.
            TF.AplicouTaxa = (VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial <> 0)

            AddHandler TF.AlterouDadosNatal, AddressOf Me.SFN_AlterouDadosNatal
            AddHandler TF.AlterouDadosFerias, AddressOf Me.SFN_AlterouDadosFerias
            AddHandler TF.AlteracoesObrigatoriasFacultativas, AddressOf SFN_AltObrigatoriasFacultativas
            AddHandler TF.AlteracoesObrigatoriasFacultativasR, AddressOf SFN_AltObrigatoriasFacultativasR
            ' PopulateForm runs after all properties are assigned, so the form loads with the
            ' year, month, base salary and DTO already set; BloqueiaDados then runs only for a
            ' locked year/month, before the dialog is shown.
            TF.PopulateForm(Me.FK_Pessoal)
            If AnoMesBloqueado Then TF.BloqueiaDados()
            TF.ShowDialog()

        ElseIf f_10_2016_06_2017 Then

            ' Used for 2017; from this branch on, the obligatory/optional event goes to
            ' SFN_AltObrigatoriasFacultativasApos2017 instead of SFN_AltObrigatoriasFacultativas.
            Dim TF As New JSubsidioFerias_Natal_Apos2017
            TF.anoVencimento = cmbAno.SelectedValue
            TF.mesVencimento = cmbMes.SelectedValue
            TF.PDocente = Me.PessoalDocente
            TF.PVencBase = VencDadosFunc.Vencimento_Horario
            TF.DTO_VencSFN = Me.VencSFN
            TF.AplicouTaxa = (VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial <> 0)

            AddHandler TF.AlterouDadosNatal, AddressOf Me.SFN_AlterouDadosNatal
            AddHandler TF.AlterouDadosFerias, AddressOf Me.SFN_AlterouDadosFerias
            AddHandler TF.AlteracoesObrigatoriasFacultativas, AddressOf SFN_AltObrigatoriasFacultativasApos2017
            AddHandler TF.AlteracoesObrigatoriasFacultativasR, AddressOf SFN_AltObrigatoriasFacultativasR
            TF.PopulateForm(Me.FK_Pessoal)
            If AnoMesBloqueado Then TF.BloqueiaDados()
            TF.ShowDialog()

        ElseIf f_07_2017_06_2018 Then

            ' Used for 2018, with the same form class as the 2019–2021 branch but still wired to
            ' the AlteracoesObrigatoriasFacultativasR event.
            Dim TF As New JSubsidioFerias_Natal_Apos2018
            TF.anoVencimento = cmbAno.SelectedValue
            TF.mesVencimento = cmbMes.SelectedValue
            TF.PDocente = Me.PessoalDocente
            TF.PVencBase = VencDadosFunc.Vencimento_Horario
            TF.DTO_VencSFN = Me.VencSFN
            TF.AplicouTaxa = (VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial <> 0)

            AddHandler TF.AlterouDadosNatal, AddressOf Me.SFN_AlterouDadosNatal
            AddHandler TF.AlterouDadosFerias, AddressOf Me.SFN_AlterouDadosFerias
            AddHandler TF.AlteracoesObrigatoriasFacultativas, AddressOf SFN_AltObrigatoriasFacultativasApos2017
            AddHandler TF.AlteracoesObrigatoriasFacultativasR, AddressOf SFN_AltObrigatoriasFacultativasR
            TF.PopulateForm(Me.FK_Pessoal)
            If AnoMesBloqueado Then TF.BloqueiaDados()
            TF.ShowDialog()

        ElseIf f_2019_a_2021 Then

            ' Same form class as 2018; the difference is that the R event is replaced by
            ' AlteracoesObrigatoriasFacultativasRApos2019 and its matching handler.
            Dim TF As New JSubsidioFerias_Natal_Apos2018
            TF.anoVencimento = cmbAno.SelectedValue
            TF.mesVencimento = cmbMes.SelectedValue
            TF.PDocente = Me.PessoalDocente
            TF.PVencBase = VencDadosFunc.Vencimento_Horario
            TF.DTO_VencSFN = Me.VencSFN
            TF.AplicouTaxa = (VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial <> 0)

            AddHandler TF.AlterouDadosNatal, AddressOf Me.SFN_AlterouDadosNatal
            AddHandler TF.AlterouDadosFerias, AddressOf Me.SFN_AlterouDadosFerias
            AddHandler TF.AlteracoesObrigatoriasFacultativas, AddressOf SFN_AltObrigatoriasFacultativasApos2017
            AddHandler TF.AlteracoesObrigatoriasFacultativasRApos2019, AddressOf SFN_AltObrigatoriasFacultativasRApos2019
            TF.PopulateForm(Me.FK_Pessoal)
            If AnoMesBloqueado Then TF.BloqueiaDados()
            TF.ShowDialog()

        ElseIf apos_2022 Then

            ' Used for every year from 2022 on, and keeps the 2019 handlers for both change
            ' events.
            Dim TF As New JSubsidioFerias_Natal_Apos2022
            TF.anoVencimento = cmbAno.SelectedValue
            TF.mesVencimento = cmbMes.SelectedValue
            TF.PDocente = Me.PessoalDocente
            TF.PVencBase = VencDadosFunc.Vencimento_Horario
            TF.DTO_VencSFN = Me.VencSFN
            TF.AplicouTaxa = (VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial <> 0)

            AddHandler TF.AlterouDadosNatal, AddressOf Me.SFN_AlterouDadosNatal
            AddHandler TF.AlterouDadosFerias, AddressOf Me.SFN_AlterouDadosFerias
            AddHandler TF.AlteracoesObrigatoriasFacultativas, AddressOf SFN_AltObrigatoriasFacultativasApos2017
            AddHandler TF.AlteracoesObrigatoriasFacultativasRApos2019, AddressOf SFN_AltObrigatoriasFacultativasRApos2019
            TF.PopulateForm(Me.FK_Pessoal)
            If AnoMesBloqueado Then TF.BloqueiaDados()
            TF.ShowDialog()

        Else
            ' Fallback for years before 2015 and for 2015 months 1 to 8, with the original handler
            ' pair.
            Dim TF As New JSubsidioFerias_Natal
            TF.anoVencimento = cmbAno.SelectedValue
            TF.mesVencimento = cmbMes.SelectedValue
            TF.PDocente = Me.PessoalDocente
            TF.PVencBase = VencDadosFunc.Vencimento_Horario
            TF.DTO_VencSFN = Me.VencSFN
            TF.AplicouTaxa = (VencGeral.Vencimentos_DadosFunc.Taxa_ReducaoSalarial <> 0)

            AddHandler TF.AlterouDadosNatal, AddressOf Me.SFN_AlterouDadosNatal
            AddHandler TF.AlterouDadosFerias, AddressOf Me.SFN_AlterouDadosFerias
            AddHandler TF.AlteracoesObrigatoriasFacultativas, AddressOf SFN_AltObrigatoriasFacultativas
            AddHandler TF.AlteracoesObrigatoriasFacultativasR, AddressOf SFN_AltObrigatoriasFacultativasR
            TF.PopulateForm(Me.FK_Pessoal)
            If AnoMesBloqueado Then TF.BloqueiaDados()
            TF.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Both branches fill the same properties from the control's salary state and route
    ''' AlterouDados to AlterouDadosRubricas, so any sickness change updates the abono grid the same
    ''' way.
    ''' </summary>
    Private Sub AbreJanelaDoenca(NovaJanela As Boolean)
        ' NovaJanela = verifica se abremos o janela antiga ou a nova (mudanças no Subsidio doença para set. 2015)
        If NovaJanela Then

            ' DG_Abonos and LAbonos hand the form the control's own grid and list, the same
            ' objects AlterouDadosRubricas later edits.
            Dim DOEN As New JDoencaNovo
            DOEN.PDocente = Me.PessoalDocente
            DOEN.DescontaSS = Me.DescontaSS
            DOEN.PHorario = Me.VencDadosFunc.Horario_Semanal
            DOEN.PVencBase = Me.VencDadosFunc.Vencimento_Horario
            DOEN.DTO_VencDoenca = Me.VencDoenca
            DOEN.DTO_VencBase = Me.VencRubricaPrincipal
            DOEN.DTO_VencParent = Me.VencParentalidade
            DOEN.LAbonos = Me.VencAbonos
            DOEN.DG_Abonos = Me.DGAbonos
            DOEN.anoVenc = cmbAno.SelectedValue
            DOEN.mesVenc = cmbMes.SelectedValue
            AddHandler DOEN.AlterouDados, AddressOf Me.AlterouDadosRubricas


            ' The new form receives the person key and VencDadosFunc through PopulateForm, whereas
            ' the older form is populated without arguments.
            DOEN.PopulateForm(Me.FK_Pessoal, VencDadosFunc)
            If AnoMesBloqueado Then DOEN.BloqueiaDados()
            DOEN.ShowDialog()
        Else
            Dim DOEN As New JDoenca
            DOEN.PDocente = Me.PessoalDocente
            DOEN.DescontaSS = Me.DescontaSS
            DOEN.PHorario = Me.VencDadosFunc.Horario_Semanal
            DOEN.PVencBase = Me.VencDadosFunc.Vencimento_Horario
            DOEN.DTO_VencDoenca = Me.VencDoenca
            DOEN.DTO_VencBase = Me.VencRubricaPrincipal
            DOEN.DTO_VencParent = Me.VencParentalidade
            DOEN.LAbonos = Me.VencAbonos
            DOEN.DG_Abonos = Me.DGAbonos
            DOEN.anoVenc = cmbAno.SelectedValue
            DOEN.mesVenc = cmbMes.SelectedValue
            AddHandler DOEN.AlterouDados, AddressOf Me.AlterouDadosRubricas

            ' Locking is applied after population and before the modal display in both branches.
            DOEN.PopulateForm()
            If AnoMesBloqueado Then DOEN.BloqueiaDados()
            DOEN.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Writes the totals reported by a dialog into the abono on DGAbonos.CurrentRow and into its
    ''' retroactive counterpart, which is added, updated or removed as needed. Both the DTO list
    ''' VencAbonos and the grid rows are kept consistent.
    ''' </summary>
    Private Sub AlterouDadosRubricas(TotalAbonos As Double, TemRetroactivo As Boolean, TotalRetroactivo As Double, TotalMultiMoeda As Double, TotalRetroativoMultiMoeda As Double)
        ' Precondition: the grid's current row must be the abono the dialog was opened for, and
        ' its Tag must hold a DTOVencimentoAbono.
        Dim R = Me.DGAbonos.CurrentRow 'Dá referencia ao DF da Rubrica
        Dim AbConsiderado As DTOVencimentoAbono = R.Tag 'Vai buscar o Abono ao Tag do Row (Recibo Original do Abono)
        Dim AbExistenteRetroactivo As Boolean = False
        Dim TipoAbonoMes As Integer = AbConsiderado.Tipo_Abono
        Dim TipoAbonoRetroactivo As Integer = AbConsiderado.Tipo_Abono

        ' Example: Tipo_Abono 21 with TemRetroactivo true makes both types 1, so the loops below
        ' match type-1 abonos. With TemRetroactivo false, the type stays 21.
        If TemRetroactivo Then
            If {21, 22}.Contains(TipoAbonoMes) Then
                TipoAbonoMes = 1 'Se for TipoAbono BaseRetroactiva ou BaseRetroactivaAR soma ao Tipo Abono 1 (Sobre a Base incid...)
                TipoAbonoRetroactivo = 1
            End If
        End If

        ' 1 - Verifica se é RECIBO ORIGINAL OU PROCESSAMENTO RETROACTIVO PELO Abono_Retroactivo DO ABONO CONSIDERADO
        If AbConsiderado.Abono_Retroactivo Then
            'Se o Abono for retroactivo - Procurar e Alterar o Recibo Actual (Retroactivo a Alterar)
            For Each Linha As DataGridViewRow In Me.DGAbonos.Rows
                ' Only the first non-retroactive abono of the matching type is updated, because
                ' Exit For stops the search there.
                Dim AbA As DTOVencimentoAbono = Linha.Tag
                'Se encontrarmos um Abono do mesmo tipo (TipoAbono/TipoRubrica) e não for retroactivo, Mudamos o Valor
                If AbA.Tipo_Abono = TipoAbonoRetroactivo And AbA.Abono_Retroactivo = False Then
                    ' Changing the DTO alone would not refresh the grid, so column 3, the value
                    ' column filled by Rows.Add below, is also set.
                    AbA.Valor_Abono = TotalAbonos
                    AbA._ValorMultiMoeda = TotalMultiMoeda
                    Linha.Cells(3).Value = TotalAbonos
                    Exit For
                End If
            Next
        Else
            'Se o Abono actualizado (AbConsiderado) for recibo original, colocamos o valor no AbConsiderado e no Recibo original
            AbConsiderado.Valor_Abono = TotalAbonos
            ' The multi-currency value is written alongside the main value so both totals agree.
            AbConsiderado._ValorMultiMoeda = TotalMultiMoeda
            R.Cells(3).Value = TotalAbonos
            ' Reassigning the Tag keeps the row pointing at the updated DTO.
            R.Tag = AbConsiderado 'Actualizamos o Tag Do Recibo original com o Abono Retroactivo
        End If

        ' 3 - Verifica em que Processamento (Origem do Recibo) para repor Valor Retroactivo 
        '     Se não encontra abono retroactivo - Coloca valor a 0 daquela rubrica
        If TemRetroactivo Then

            ' 3.1 - Se houver retroactivo - Verificar se ja existe o abono retroactivo:
            ' se ja existir, alteramos apenas o valor. se não existir, adicionamos
            For Each Linha As DataGridViewRow In Me.DGAbonos.Rows
                ' When a retroactive abono of the same type already exists, it gets
                ' TotalRetroactivo. Otherwise AbExistenteRetroactivo stays False and a new one is
                ' looked up.
                Dim AbA As DTOVencimentoAbono = Linha.Tag
                'Se encontrarmos um Abono do mesmo tipo (TipoAbono/TipoRubrica) e for retroactivo, Mudamos o Valor
                If AbA.Tipo_Abono = TipoAbonoRetroactivo And
                   AbA.Abono_Retroactivo = True Then
                    AbA.Valor_Abono = TotalRetroactivo
                    AbA._ValorMultiMoeda = TotalRetroativoMultiMoeda
                    Linha.Cells(3).Value = TotalRetroactivo
                    ' The flag is what skips the database lookup in step 3.2.
                    AbExistenteRetroactivo = True
                    Exit For
                End If
            Next

            ' 3.2 - Se ainda não existe o Abono Retroactivo, tenta ir buscar à BD o abono RETROACTIVO e actualiza o DG
            If Not AbExistenteRetroactivo Then
                ' Maps the current abono's code to the rubric code passed to the retroactive
                ' lookup. Paired codes, such as D10 and D20, both map to the second code. Codes
                ' not listed leave CodigoRubrica unchanged.
                Dim CodigoRubrica As String = ""
                Select Case AbConsiderado.Codigo_Abono
                    Case "ND560" : CodigoRubrica = "ND570"
                    Case "ND160" : CodigoRubrica = "ND170"
                    Case "D10", "D20" : CodigoRubrica = "D20"
                    Case "D970" : CodigoRubrica = "D980"
                    Case "ND10", "ND20" : CodigoRubrica = "ND20"
                    Case "ND1090" : CodigoRubrica = "ND1100"
                    Case "D30", "D40" : CodigoRubrica = "D40"
                    Case "D990" : CodigoRubrica = "D1000"
                    Case "ND50", "ND60" : CodigoRubrica = "ND60"
                    Case "ND1110" : CodigoRubrica = "ND1120"
                    Case "D50", "D60" : CodigoRubrica = "D60"
                    Case "ND100", "ND110" : CodigoRubrica = "ND110"
                    Case "D70", "D80" : CodigoRubrica = "D80"
                    Case "ND120", "ND130" : CodigoRubrica = "ND130"
                    Case "D90", "D100" : CodigoRubrica = "D100"
                    Case "ND140", "ND150" : CodigoRubrica = "ND150"
                    ' This case also replaces the type sent to the lookup, unlike every other
                    ' case.
                    Case "D450" : CodigoRubrica = "D280" : TipoAbonoMes = 10
                    Case "D710" : CodigoRubrica = "D720"
                    Case "ND780" : CodigoRubrica = "ND790"
                    Case "D1010" : CodigoRubrica = "D1020"
                    Case "ND1130" : CodigoRubrica = "ND1140"
                    Case "D1070" : CodigoRubrica = "D1080"
                    Case "ND1190" : CodigoRubrica = "ND1200"
                    Case "D1090" : CodigoRubrica = "D1100"
                    Case "ND1210" : CodigoRubrica = "ND1220"
                    Case "D1129" : CodigoRubrica = "D1130"
                End Select

                ' The docente flag is passed as 1 or 0.
                Dim IDRub As Integer = ServicoUtilVenc.DaIDRubricaRetroactivoAnosAnteriores(TipoAbonoMes, CodigoRubrica, If(Me.PessoalDocente, 1, 0))

                ' An Integer used as a condition is true for any non-zero value, so a lookup
                ' returning 0 adds nothing.
                If IDRub Then
                    Dim Rub As New DALPESSOAL.TabelaRubrica(IDRub)

                    ' Fetches the key of an existing abono row for this rubric and salary, so the
                    ' new DTO can carry that key.
                    Dim IDAb As Integer = ServicoUtilVenc.DaPKVencimentoAbono(IDRub, AbConsiderado.FK_Vencimento)

                    ' The new DTO takes its classification, name, code and type from the rubric
                    ' row, is marked retroactive (True), and carries the retroactive totals.
                    Dim AbRet As New DTOVencimentoAbono(
                        IDAb,
                        AbConsiderado.FK_Vencimento,
                        IDRub,
                        Rub.ClassificacaoEconomica,
                        Rub.Designacao,
                        Rub.CodigoInterno,
                        Rub.TipoAbono,
                        True,
                        0,
                        TotalRetroactivo,
                        TotalRetroativoMultiMoeda
                    )

                    ' The DTO goes into both VencAbonos and the grid, and the row Tag links them,
                    ' like every other row.
                    VencAbonos.Add(AbRet)
                    DGAbonos.Rows.Add(AbRet.Classificacao_Economica, AbRet.Nome_Abono, 0, AbRet.Valor_Abono)
                    DGAbonos.LastRow.Tag = AbRet
                End If
            End If
        Else

            'Se com a alteração o abono já não tem retroactivo, Temos que o remover caso exista
            For Each Linha As DataGridViewRow In Me.DGAbonos.Rows
                ' Without a retroactive total, any existing retroactive abono of this type is
                ' removed. Here Tipo_Abono equals the type used above, because remapping happens
                ' only when TemRetroactivo is true.
                Dim AbA As DTOVencimentoAbono = Linha.Tag
                'Se encontrarmos um Abono do mesmo tipo (TipoAbono/TipoRubrica) e for retroactivo, Removemos o Abono
                If AbA.Tipo_Abono = AbConsiderado.Tipo_Abono And
                   AbA.Abono_Retroactivo = True Then
                    ' The DTO is removed from VencAbonos as well as from the grid, so the two stay
                    ' in step.
                    VencAbonos.Remove(AbA)
                    DGAbonos.Rows.Remove(Linha)
                    DGAbonos.Update()
                    ' Exit For runs right after the removal, so enumeration does not continue over
                    ' the changed row collection.
                    Exit For
                End If
            Next
        End If

        'Aplica as reduções remuneratórias à Base e aos Subsídios conforme o Mapa do RCM
        VerificaAplicacaoDaTaxa(VencDadosFunc.PK_Vencimento, VencDadosFunc.Taxa_ReducaoSalarial)

        ' Discounts are refreshed here only when PK_Vencimento is 0.
        If VencDadosFunc.PK_Vencimento = 0 Then ActualizaDescontos()

        'Cores e Totais Amarelos vs Cinza
        ActualizaTotais(False)

    End Sub

End Class
