' Loads the lines of a Social Security file for the chosen year and month into a grid and lets
' them be narrowed by rate, person, funding source, reference month and remuneration nature.
' PopulateForm sets up access, reads the active salary year and month, clears records, fills the
' year combo and then selects the year and month. The parameterless PreencheGridFicheiro lists
' every line of FichSS.FicheiroSS_Valores and collects the distinct values that fill the filter
' combos. The overload lists only the lines that pass those filters. Both keep
' Reporting_MenuSS_Listagem equal to the lines shown, and each grid row's Tag holds its line
' object.
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarMais.Utilizadores
Imports InovarDal
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Web.Extensions
Imports InovarDiretorHelper

Partial Public Class MenuSS
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    'Nome Descritivo do Módulo que deve ser adicionado ao nome do browser
    Public ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Segurança Social"
        End Get
    End Property

    Public Event PessoalSelecionadoChanged As PessoalSelecionadoChangedEventHandler


    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Inicio stays True while access, active period and the year combo are prepared, and is
        ' set back to False before the year and month selections are assigned.
        Inicio = True

        DefineAcesso()
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        _IDDescontoSS = sDescont.DaIDDescontoSS()

        LimpaRegistos()
        PreencheComboAnos()

        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        ' A stored active month of 0 falls back to the last month saved for the file in the active
        ' year.
        cmbMes.SelectedValue = If(MesActivo = 0, ServicoSS.DaUltimoMesGravadoFicheiroSS(UserHelper.IDDaEscola, AnoActivo), MesActivo)
        ' The days button is shown only when the selected year converts to exactly 2019.
        btDiasSS.Visible = CInt(cmbAno.SelectedValue) = 2019
        SetBtnFolhaVencimentosGuiaVisibility()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A value of 0 for TaxaSS or NumeroProcesso, or a blank MesReferencia or Natureza, turns that
    ''' filter off. FF holds either a funding source code or one of the negative pair keys built by
    ''' the parameterless overload.
    ''' </summary>
    Private Sub PreencheGridFicheiro(TaxaSS As Double, NumeroProcesso As Integer, MesReferencia As String, _
                                     Natureza As String, FF As Integer)
        Me.Cursor = Cursors.WaitCursor

        DGFicheirosSS.Clear()
        Reporting_MenuSS_Listagem.Clear()      'Para popular a Listagem SS para a Reporting

        Dim Temp As List(Of DTOLinhaFicheiroSS) = New List(Of DTOLinhaFicheiroSS)

        For Each Linha As DTOLinhaFicheiroSS In FichSS.FicheiroSS_Valores
            If NumeroProcesso = 0 OrElse Linha.Numero_Processo = NumeroProcesso Then

                Dim TaxaTexto As String

                ' Negative FF values keep lines that lack the third source: -1 skips lines
                ' containing the 123 code, -2 skips those containing 242, and -3 skips those
                ' containing 111. A positive code keeps only lines that contain it. The cases are
                ' tried in order, so an FF value that matches none of them applies no funding
                ' filter. For example, with FF = -2 a line whose source is "111/242" is skipped,
                ' but "111/123" is kept.
                Select Case FF
                    Case -1
                        ' InStr with CompareMethod.Text is a case-insensitive substring test, so a
                        ' code also matches when it is part of a combined "a/b" source.
                        If InStr(Linha.Fonte_Financiamento, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), CompareMethod.Text) <> 0 Then Continue For
                    Case -2
                        If InStr(Linha.Fonte_Financiamento, UtilVencimentosService.GetFF242(cmbAno.SelectedValue), CompareMethod.Text) <> 0 Then Continue For
                    Case -3
                        If InStr(Linha.Fonte_Financiamento, FFService.GetFF_111(cmbAno.SelectedValue, ""), CompareMethod.Text) <> 0 Then Continue For
                    Case FFService.GetFF_111(cmbAno.SelectedValue, "")
                        If InStr(Linha.Fonte_Financiamento, FFService.GetFF_111(cmbAno.SelectedValue, ""), CompareMethod.Text) = 0 Then Continue For
                    Case UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                        If InStr(Linha.Fonte_Financiamento, UtilVencimentosService.GetFF242(cmbAno.SelectedValue), CompareMethod.Text) = 0 Then Continue For
                    Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                        If InStr(Linha.Fonte_Financiamento, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), CompareMethod.Text) = 0 Then
                            Continue For
                        End If
                End Select


                ' The shown rate is the entity rate plus the worker rate, rounded to 2 places. For
                ' example, 23.75 + 11 gives "34.75%".
                TaxaTexto = UtilService.Arredonda(Linha.Taxa_Entidade + Linha.Taxa_Funcionario, 2) & "%"

                ' The rate filter compares the unrounded sum exactly. This matches the unrounded
                ' keys stored in DictTaxa.
                If TaxaSS = 0 OrElse Linha.Taxa_Entidade + Linha.Taxa_Funcionario = TaxaSS Then
                    If Trim(Natureza) = "" OrElse Linha.Sigla_NaturezaRemun = Natureza Then
                        If Trim(MesReferencia) = "" OrElse Linha.AnoMes_Referencia = MesReferencia Then
                            ' Manual records get " (M)" appended to the name. The last column is
                            ' filled with a single space.
                            DGFicheirosSS.Rows.Add(TaxaTexto, Linha.Numero_SS, Linha.Nome_Beneficiario + If(Linha.Registo_Manual, " (M)", ""), Linha.Data_Nascimento, Linha.AnoMes_Referencia, Linha.Sigla_NaturezaRemun, _
                                                   Linha.Fonte_Financiamento, Linha.Remuneracao_Final, Linha.Sinal_Remuneracao, _
                                                   Linha.Numero_Dias, " ")
                            ' The line object is kept in the row Tag, and the nature code cell
                            ' (index 5) shows the nature description as its tooltip.
                            With DGFicheirosSS.LastRow
                                .Tag = Linha
                                .Cells(5).ToolTipText = Linha.Descricao_NaturezaRemun
                            End With
                            Temp.Add(Linha)

                        End If
                    End If
                End If
            End If
        Next
        ' The report list is replaced with a copy of only the lines that passed every filter.
        Reporting_MenuSS_Listagem = Temp.Clone

        ' The rates grid is refreshed with the year's display text and the selected month value.
        PreencheGridTaxasSS(cmbAno.GetItemText(cmbAno.SelectedItem), cmbMes.SelectedValue)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' PreencheGridFicheiro
    ''' Sem parâmetros. Apenas faz a listagem de todas as linhas
    ''' No final, preenche a combo de taxas
    ''' </summary>
    Private Sub PreencheGridFicheiro()
        Me.Cursor = Cursors.WaitCursor

        ' The filter dictionaries are emptied so that each load rebuilds them only from the
        ' current file's lines.
        DGFicheirosSS.Clear()
        'Para Limpar
        DictNomes.Clear()
        DictFF.Clear()
        DictMesRef.Clear()
        DictNatureza.Clear()
        DictTaxa.Clear()

        Reporting_MenuSS_Listagem.Clear()      'Para popular a Listagem SS para a Reporting
        ' With no filters, the report list is a copy of every line in the file.
        Reporting_MenuSS_Listagem = FichSS.FicheiroSS_Valores.Clone

        For Each Linha As DTOLinhaFicheiroSS In FichSS.FicheiroSS_Valores
            Dim TaxaTexto As String = UtilService.Arredonda(Linha.Taxa_Entidade + Linha.Taxa_Funcionario, 2) & "%"

            DGFicheirosSS.Rows.Add(TaxaTexto, Linha.Numero_SS, Linha.Nome_Beneficiario + If(Linha.Registo_Manual, " (M)", ""), Linha.Data_Nascimento, Linha.AnoMes_Referencia, Linha.Sigla_NaturezaRemun, _
                                       Linha.Fonte_Financiamento, Linha.Remuneracao_Final, Linha.Sinal_Remuneracao, _
                                       Linha.Numero_Dias, " ")
            With DGFicheirosSS.LastRow
                .Tag = Linha
                .Cells(5).ToolTipText = Linha.Descricao_NaturezaRemun
            End With


            'Prencher para filtros
            'DictNomes
            If Not DictNomes.ContainsKey(Linha.Numero_Processo) Then
                DictNomes.Add(Linha.Numero_Processo, Linha.Nome_Beneficiario)
            End If

            ' Unlike the substring filter, this is an exact match on the whole source. Single
            ' codes are keyed by the code itself. The three combined "a/b" pairs are keyed -1, -2
            ' and -3, which are the negative values the filtering overload accepts. Any other
            ' source value adds no funding option.
            Select Case Linha.Fonte_Financiamento
                Case FFService.GetFF_111(cmbAno.SelectedValue, "")
                    If Not DictFF.ContainsKey(FFService.GetFF_111(cmbAno.SelectedValue, "")) Then
                        DictFF.Add(FFService.GetFF_111(cmbAno.SelectedValue, ""), FFService.GetFF_111(cmbAno.SelectedValue, ""))
                    End If
                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                    If Not DictFF.ContainsKey(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")) Then
                        DictFF.Add(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))
                    End If
                Case UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(UtilVencimentosService.GetFF242(cmbAno.SelectedValue)) Then
                        DictFF.Add(UtilVencimentosService.GetFF242(cmbAno.SelectedValue), UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If
                Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(-1) Then
                        DictFF.Add(-1, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If
                Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & _
                        ""
                    If Not DictFF.ContainsKey(-2) Then
                        DictFF.Add(-2, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & _
                            "")
                    End If
                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(-3) Then
                        DictFF.Add(-3, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If

            End Select

            'DictTaxa
            Dim TaxaRes As Double = Linha.Taxa_Entidade + Linha.Taxa_Funcionario
            ' The rate key is the unrounded sum, while its text is the rounded label. Two sums
            ' that round to the same text still give two separate entries.
            If Not DictTaxa.ContainsKey(TaxaRes) Then
                DictTaxa.Add(TaxaRes, TaxaTexto)
            End If


            'DictNatureza
            If Not DictNatureza.ContainsKey(Linha.Sigla_NaturezaRemun) Then
                ' Each nature option is shown as "code » description".
                DictNatureza.Add(Linha.Sigla_NaturezaRemun, Linha.Sigla_NaturezaRemun & " » " & Linha.Descricao_NaturezaRemun)
            End If

            'DictMesRef
            If Not DictMesRef.ContainsKey(Linha.AnoMes_Referencia) Then
                DictMesRef.Add(Linha.AnoMes_Referencia, Linha.AnoMes_Referencia)
            End If
        Next

        ' Inicio is True while the five filter combos are filled and is cleared only after all of
        ' them are filled.
        Inicio = True

        PreencheComboTaxa()
        PreencheComboFF()
        PreencheComboNomes()
        PreencheComboMesReferencia()
        PreencheComboNatureza()

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

End Class
