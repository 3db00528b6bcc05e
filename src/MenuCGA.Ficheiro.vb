' Code-behind for the CGA file screen: it loads the file for a chosen year and month, lists its
' lines in a grid and shows totals per funding source, payroll discounts and the gap between them.
' Picking a month runs PreencheCGA, which decides locking and button visibility, loads FichCGA,
' then calls PreencheGridFicheiro and PreencheDescontosFolhas. The grid fill also rebuilds the
' filter dictionaries and recomputes totals. The discount step must run after it, because the
' difference check reads txtTotalQuota and _TemDiferencasNasLinhas, both set during the grid fill.
' The Inicio flag mutes the combo handlers while combos are being refilled.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

Partial Class MenuCGA
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Rebuilds the grid from FichCGA.FicheiroCGA_Valores, one row per line in list order, and
    ''' rebuilds the distinct-value dictionaries that feed the filter combos. Each row's Tag keeps
    ''' its line object, which CalculaTotalRemunQuotaEntidade later reads back.
    ''' </summary>
    Private Sub PreencheGridFicheiro()
        Cursor = Cursors.WaitCursor
        ' Every dictionary and the error flag are reset so that values from a previously loaded
        ' month cannot survive into this one.
        DGFicheirosCGA.Clear()
        DictNomes.Clear()
        DictFF.Clear()
        DictMovimento.Clear()
        DictCodigo.Clear()
        DictDataEfeito.Clear()
        DictNumBenef.Clear()
        _TemDiferencasNasLinhas = False
        ReportingHelper.Reporting_ListaPKPessoal_CGA.Clear()
        ReportingHelper.Reporting_MenuCGA_Listagem.Clear()
        ' The report listing gets a Clone of the line list rather than the same list reference.
        ReportingHelper.Reporting_MenuCGA_Listagem = FichCGA.FicheiroCGA_Valores.Clone
        Dim ListaPKPessoal As New List(Of Integer)
        For Each ln In FichCGA.FicheiroCGA_Valores
            ' Manual records get " (M)" after the name; the last cell is filled with a single
            ' space.
            DGFicheirosCGA.Rows.Add(ln.Numero_CGA, ln.Nome_Beneficiario & If(ln.Registo_Manual, " (M)", ""), ln.Codigo_Situacao, ln.Data_Efeito, ln.Codigo_Movimento, ln.Numero_Dias,
                                    ln.Fonte_Financiamento, ln.Remuneracao_Final, ln.Quota_Final, ln.Contribuicao_Final, " ")

            ListaPKPessoal.Add(ln.FK_Pessoal)
            With DGFicheirosCGA.LastRow
                .Tag = ln

                .Cells(2).ToolTipText = ln.Descricao_Codigo

                ' The three per-source remunerations are summed and rounded to 2 places, then
                ' compared with the final value. For example, 100.004 + 50 + 0 rounds to 150.00,
                ' which matches a final of 150.00 and stays DimGray. Any mismatch paints the cell
                ' red and sets _TemDiferencasNasLinhas.
                Dim VC_ModListado_Remuneracao As Double = UtilService.Arredonda(ln.Remuneracao_111 + ln._Remuneracao123 + ln.Remuneracao_242, 2)
                If (VC_ModListado_Remuneracao <> ln.Remuneracao_Final) Then
                    _TemDiferencasNasLinhas = True
                    .Cells(dgtRemuneracao.Name).Style.ForeColor = System.Drawing.Color.Red
                Else
                    .Cells(dgtRemuneracao.Name).Style.ForeColor = System.Drawing.Color.DimGray
                End If

                ' Same per-source against final check, applied to the quota column.
                Dim VC_ModListado_Quota As Double = UtilService.Arredonda(ln.Quota_111 + ln._Quota123 + ln.Quota_242, 2)
                If (VC_ModListado_Quota <> ln.Quota_Final) Then
                    _TemDiferencasNasLinhas = True
                    .Cells(dgtQuota.Name).Style.ForeColor = System.Drawing.Color.Red
                Else
                    .Cells(dgtQuota.Name).Style.ForeColor = System.Drawing.Color.DimGray
                End If

                ' Same check again for the contribution column.
                Dim VC_ModListado_Contribuição As Double = UtilService.Arredonda(ln.Contribuicao_111 + ln._Contribuicao123 + ln.Contribuicao_242, 2)
                If (VC_ModListado_Contribuição <> ln.Contribuicao_Final) Then
                    _TemDiferencasNasLinhas = True
                    .Cells(dgtContribuicao.Name).Style.ForeColor = System.Drawing.Color.Red
                Else
                    .Cells(dgtContribuicao.Name).Style.ForeColor = System.Drawing.Color.DimGray
                End If

                ' Keyed by process number, so when several lines share a process the first line's
                ' name is the one kept.
                If Not DictNomes.ContainsKey(ln.Numero_Processo) Then
                    DictNomes.Add(ln.Numero_Processo, ln.Nome_Beneficiario)
                End If
            End With

            'Selects
            Select Case ln.Fonte_Financiamento
                ' Select Case takes only the first match. Single funding sources are stored with
                ' the source value as both key and text. The combined sources, which are two
                ' values joined with a slash, use the fixed keys -1, -2 and -3 instead. A value
                ' matching none of the six cases adds nothing to DictFF.
                Case FFService.GetFF_111(cmbAno.SelectedValue, "")
                    If Not (DictFF.ContainsKey(FFService.GetFF_111(cmbAno.SelectedValue, ""))) Then
                        DictFF.Add(FFService.GetFF_111(cmbAno.SelectedValue, ""), FFService.GetFF_111(cmbAno.SelectedValue, ""))
                    End If
                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "")
                    If Not (DictFF.ContainsKey(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))) Then
                        DictFF.Add(FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""), FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""))
                    End If
                Case UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not DictFF.ContainsKey(UtilVencimentosService.GetFF242(cmbAno.SelectedValue)) Then
                        DictFF.Add(UtilVencimentosService.GetFF242(cmbAno.SelectedValue), UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If
                Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not (DictFF.ContainsKey(-1)) Then
                        DictFF.Add(-1, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If
                Case FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & ""
                    If Not (DictFF.ContainsKey(-2)) Then
                        DictFF.Add(-2, FFService.GetFF_111(cmbAno.SelectedValue, "") & "/" & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "")
                    End If
                Case FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
                    If Not (DictFF.ContainsKey(-3)) Then
                        DictFF.Add(-3, FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & "/" & UtilVencimentosService.GetFF242(cmbAno.SelectedValue))
                    End If
            End Select


            ' The combo text is built as code » description, taken from the first line seen with
            ' that code.
            If Not (DictCodigo.ContainsKey(ln.Codigo_Situacao)) Then
                DictCodigo.Add(ln.Codigo_Situacao, ln.Codigo_Situacao & " » " & ln.Descricao_Codigo)
            End If

            If Not (DictMovimento.ContainsKey(ln.Codigo_Movimento)) Then
                DictMovimento.Add(ln.Codigo_Movimento, ln.Codigo_Movimento)
            End If

            If Not (DictDataEfeito.ContainsKey(ln.Data_Efeito)) Then
                DictDataEfeito.Add(ln.Data_Efeito, ln.Data_Efeito)
            End If
            If Not (DictNumBenef.ContainsKey(ln.Numero_CGA)) Then
                DictNumBenef.Add(ln.Numero_CGA, ln.Numero_CGA)
            End If
        Next
        ' Holds one FK_Pessoal per grid row in grid order, and duplicates are kept.
        ReportingHelper.Reporting_ListaPKPessoal_CGA = ListaPKPessoal
        ' While Inicio is True, the SelectedValueChanged handlers in this file do nothing, so
        ' refilling the combos cannot trigger a reload partway through.
        Inicio = True
        PreencheComboNumBenef()
        PreencheComboDataEfeito()
        PreencheComboCodigo()
        PreencheComboFF()
        PreencheComboNomes()
        PreencheComboMovimento()
        Inicio = False
        ' Must run after the grid is filled, because it reads the totals from the row Tags.
        CalculaTotalRemunQuotaEntidade()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads and shows the CGA file for Ano/Mes: decides whether the window is locked, sets button
    ''' visibility, fetches the file, fills the grid, totals, log label and payroll discounts.
    ''' </summary>
    Private Sub PreencheCGA(ByVal Ano As Integer, ByVal Mes As Integer)
        Cursor = Cursors.WaitCursor

        ReportingHelper.Reporting_MenuCGA_AnoSeleccionado = Ano
        ReportingHelper.Reporting_MenuCGA_MesSeleccionado = Mes
        ' Administrators and the final Else are locked only if the year/month itself is locked.
        ' Consult-only users and read-only access are always locked, and the generate button is
        ' also hidden for them. With process management on but not for salaries, any user who is
        ' not the responsible person is locked.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta OrElse confp.SoLeitura Then
            BloquearJanela = True
            btGerarFicheiro.Visible = False
        ElseIf UserHelper.EscolaUsaGestaoProcessos And Not UserHelper.EscolaUsaGestaoProcessosVenc And Not UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
            BloquearJanela = True
        Else
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        End If
        ' Recalculate needs edit or create permission, new needs create and delete needs delete,
        ' and all three also require the window to be unlocked.
        btRecalcular.Visible = Not BloquearJanela AndAlso (confp.PEditar OrElse confp.PCriar)
        btNovoFicheiroCGA.Visible = Not BloquearJanela AndAlso confp.PCriar
        btApagarFicheiroCGA.Visible = Not BloquearJanela AndAlso confp.PApagar


        ' The lock state is passed to the service together with the school, period, the user's IP
        ' and the Angola flag.
        FichCGA = ServicoCGA.DaFicheiroCGA(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, UserHelper.LogUtilizadorIP, UserHelper.EscolaPortuguesaAngola)
        ' At 500 lines or more the grid pages internally at 100 per page, so 500 lines show as 5
        ' pages. Below 500 all rows are on one page.
        If FichCGA.FicheiroCGA_Valores.Count >= 500 Then
            DGFicheirosCGA.UseInternalPaging = True
            DGFicheirosCGA.ItemsPerPage = 100
        Else
            DGFicheirosCGA.UseInternalPaging = False
        End If
        PreencheGridFicheiro()
        ' A PK of 0 means there is no stored file, so there are no creation or change dates to
        ' show.
        If FichCGA.PK_FicheiroCGA = 0 Then
            lbLog.Text = ""
        Else
            Dim VC_DataCriacao As String = ServicoCGA.DaDataCriacaoFicheiroCGA(FichCGA.PK_FicheiroCGA)
            Dim VC_UltimaAlteração As String = ServicoCGA.DaUltimaDataAlteracaoFicheiroCGA(FichCGA.PK_FicheiroCGA)

            lbLog.Text = "Criado em " & VC_DataCriacao & ", ultima alteração em " & VC_UltimaAlteração & ""
        End If

        PreencheDescontosFolhas(Ano, Mes)

        ' This button appears only for year 2014, month 10, and only when the window is unlocked.
        If Ano = 2014 And Mes = 10 And BloquearJanela = False Then
            btCodigos00Setembro2014.Visible = True
        Else
            btCodigos00Setembro2014.Visible = False
        End If

        SetBtnFolhaVencimentosGuiaVisibility()

        Cursor = Cursors.Default
    End Sub

    Private Sub SetBtnFolhaVencimentosGuiaVisibility()
        ' Shown only when a stored file exists (PK > 0) and the session's active civil year is
        ' 2025 or later.
        btnFolhaVencimentosGuia.Visible = (FichCGA IsNot Nothing AndAlso FichCGA.PK_FicheiroCGA > 0) AndAlso UserHelper.AnoCivilAtivoNaSessao >= 2025
    End Sub

    ''' <summary>
    ''' Fetches the payroll discount total for each of the three funding sources of the period,
    ''' labels each with its source code, and shows each value and their rounded sum. It then
    ''' refreshes the difference against the quota total.
    ''' </summary>
    Private Sub PreencheDescontosFolhas(ByVal Ano As Integer, ByVal Mes As Integer)
        Dim VC_TotalDescontos_111 As Double = ServicoCGA.DaValorTotalDescontosCGA(UserHelper.IDDaEscola, Ano, Mes, FFService.GetFF_111(Ano, ""))
        Dim VC_TotalDescontos_123 As Double = ServicoCGA.DaValorTotalDescontosCGA(UserHelper.IDDaEscola, Ano, Mes, FFService.GetFF_123(Ano, Mes, ""))
        Dim VC_TotalDescontos_242 As Double = ServicoCGA.DaValorTotalDescontosCGA(UserHelper.IDDaEscola, Ano, Mes, UtilVencimentosService.GetFF242(Ano))

        lbDescFolhasFF111.Text = "Descontos Folhas (F.F. " & FFService.GetFF_111(Ano, "") & ")"
        lblDescFolhasFF123.Text = "Descontos Folhas (F.F. " & FFService.GetFF_123(Ano, Mes, "") & ")"
        lblDescFolhasFF242.Text = "Descontos Folhas (F.F. " & UtilVencimentosService.GetFF242(Ano) & ")"

        txtDescontosFolhas111.Text = FormatarTexto2CasaDecimais(VC_TotalDescontos_111)
        txtDescontosFolhas123.Text = FormatarTexto2CasaDecimais(VC_TotalDescontos_123)
        txtDescontoFolhas242.Text = FormatarTexto2CasaDecimais(VC_TotalDescontos_242)
        txtValorTotalDescontosFolhas.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda((VC_TotalDescontos_111 + VC_TotalDescontos_123 + VC_TotalDescontos_242), 2))

        PreencheDiferencaFolhasQuotas()
    End Sub

    ''' <summary>
    ''' Difference = discount total minus quota total, both read back from their text boxes. Text
    ''' that IsNumeric rejects counts as 0.
    ''' </summary>
    Private Sub PreencheDiferencaFolhasQuotas()
        Dim VC_TotalDescontosFolhasLimpo As Double = 0.0
        Dim VC_TotalQuotaLimpo As Double = 0.0

        If IsNumeric(txtValorTotalDescontosFolhas.Text) Then
            VC_TotalDescontosFolhasLimpo = CDbl(txtValorTotalDescontosFolhas.Text)
        End If

        If IsNumeric(txtTotalQuota.Text) Then
            VC_TotalQuotaLimpo = CDbl(txtTotalQuota.Text)
        End If

        txtDiferenca.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda((VC_TotalDescontosFolhasLimpo - VC_TotalQuotaLimpo), 2))

        ' The border turns red unless the formatted difference is exactly "0", "" or "0,00". For
        ' example, discounts of 1250.00 and quotas of 1249.50 give 0.50, which shows red.
        If txtDiferenca.Text <> "0" And txtDiferenca.Text <> "" And txtDiferenca.Text <> "0,00" Then
            txtDiferenca.BorderColor = Drawing.Color.Red
        Else
            txtDiferenca.BorderColor = Drawing.Color.DarkGray
        End If

        ' The error filter button exists only when at least one grid row had a per-source against
        ' final mismatch during the last grid fill.
        If _TemDiferencasNasLinhas Then
            btErros.Visible = True
            ToolTip1.SetToolTip(btErros, "Filtrar Erros")
            btErros.Text = "E"
            btErros.ForeColor = Drawing.Color.Red
        Else
            btErros.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sums the grid rows into per-source and final totals for remuneration, quota and entity
    ''' contribution, then writes them rounded to 2 places into the bottom text boxes.
    ''' </summary>
    Private Sub CalculaTotalRemunQuotaEntidade()

        Dim VC_TotalRemuneracao111 As Double = 0.0
        Dim VC_TotalQuota111 As Double = 0.0

        Dim VC_TotalRemuneracao123 As Double = 0.0
        Dim VC_TotalQuota123 As Double = 0.0

        Dim VC_TotalRemuneracao242 As Double = 0.0
        Dim VC_TotalQuota242 As Double = 0.0
        Dim VC_TotalRemuneracaoFinal As Double = 0.0
        Dim VC_TotalQuotaFinal As Double = 0.0

        '-----------------------------ContribENTIDADE--------------------
        Dim VC_ContribuicaoEntidade111 As Double = 0.0
        Dim VC_ContribuicaoEntidade123 As Double = 0.0
        Dim VC_ContribuicaoEntidade242 As Double = 0.0
        Dim VC_ContribuicaoEntidadeFinal As Double = 0.0

        '----------------------------------------------------------------
        lblFF111.Text = "Fonte de Financiamento " & FFService.GetFF_111(cmbAno.SelectedValue, "")
        lblFF123.Text = "Fonte de Financiamento " & FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & ""
        lblFF242.Text = "Fonte de Financiamento " & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)

        ' Iterates the grid rows, not FichCGA directly, and reads each line back from the row Tag.
        For Each row As DataGridViewRow In DGFicheirosCGA.Rows
            Dim ln As InovarServices.DALDTOs.DTOLinhaFicheiroCGA = CType(row.Tag, InovarServices.DALDTOs.DTOLinhaFicheiroCGA)

            ' Lines with situation code "00" are left out of every total.
            If ln.Codigo_Situacao <> "00" Then

                ' For code "81", the line's remuneration amounts are added to the quota totals,
                ' and the remuneration totals get nothing from that line.
                If ln.Codigo_Situacao = "81" Then
                    VC_TotalQuota111 += ln.Remuneracao_111
                    VC_TotalQuota123 += ln._Remuneracao123
                    VC_TotalQuota242 += ln.Remuneracao_242
                    VC_TotalQuotaFinal += ln.Remuneracao_Final
                Else
                    'Totais Beneficiários
                    VC_TotalRemuneracao111 += ln.Remuneracao_111
                    VC_TotalQuota111 += ln.Quota_111
                    VC_TotalRemuneracao123 += ln._Remuneracao123
                    VC_TotalQuota123 += ln._Quota123
                    VC_TotalRemuneracao242 += ln.Remuneracao_242
                    VC_TotalQuota242 += ln.Quota_242
                    VC_TotalRemuneracaoFinal += ln.Remuneracao_Final
                    VC_TotalQuotaFinal += ln.Quota_Final
                End If

                'Totais Entidade
                VC_ContribuicaoEntidade111 += ln.Contribuicao_111
                VC_ContribuicaoEntidade123 += ln._Contribuicao123
                VC_ContribuicaoEntidade242 += ln.Contribuicao_242
                VC_ContribuicaoEntidadeFinal += ln.Contribuicao_Final

            End If
        Next

        '-------------------Preenche parte de baixo----------------
        txtTotalRemun111.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalRemuneracao111, 2))
        txtTotalQuota111.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalQuota111, 2))
        txtTotalContribuicao111.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_ContribuicaoEntidade111, 2))

        txtTotalRemun123.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalRemuneracao123, 2))
        txtTotalQuota123.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalQuota123, 2))
        txtTotalContribuicao123.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_ContribuicaoEntidade123, 2))

        txtTotalRemun242.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalRemuneracao242, 2))
        txtTotalQuota242.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalQuota242, 2))
        txtTotalContribuicao242.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_ContribuicaoEntidade242, 2))

        txtTotalRemuneracao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalRemuneracaoFinal, 2))
        txtTotalQuota.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_TotalQuotaFinal, 2))
        txtTotalContribuicao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(VC_ContribuicaoEntidadeFinal, 2))

    End Sub

    ''' <summary>
    ''' Resets the grid, the log label and every total, discount and difference box to "0,00", with
    ''' a neutral border. Dictionaries, combos and FichCGA are left unchanged.
    ''' </summary>
    Private Sub LimpaRegistos()

        DGFicheirosCGA.Clear()
        lbLog.Text = ""

        txtTotalRemun111.Text = "0,00"
        txtTotalQuota111.Text = "0,00"
        txtTotalContribuicao111.Text = "0,00"

        txtTotalRemun123.Text = "0,00"
        txtTotalQuota123.Text = "0,00"
        txtTotalContribuicao123.Text = "0,00"

        txtTotalRemun242.Text = "0,00"
        txtTotalQuota242.Text = "0,00"
        txtTotalContribuicao242.Text = "0,00"

        txtTotalRemuneracao.Text = "0,00"
        txtTotalQuota.Text = "0,00"
        txtTotalContribuicao.Text = "0,00"

        txtDescontosFolhas111.Text = "0,00"
        txtDescontosFolhas123.Text = "0,00"
        txtDescontoFolhas242.Text = "0,00"

        txtValorTotalDescontosFolhas.Text = "0,00"

        txtDiferenca.Text = "0,00"
        txtDiferenca.BorderColor = Drawing.Color.DarkGray

    End Sub

    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        ' cmbAno.Tag holds the last year applied, so reselecting the same year does nothing. A new
        ' year clears the screen, clears the month and refills the month list. The file itself
        ' only loads once a month is chosen.
        If Inicio = False AndAlso cmbAno.SelectedItem IsNot Nothing AndAlso CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
            LimpaRegistos()
            cmbAno.Tag = cmbAno.SelectedValue
            cmbMes.SelectedItem = Nothing
            PreencheComboMeses(cmbAno.SelectedValue)
        End If
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        ' The file loads only when both combos have a selection, cmbMes.Tag is set, and the month
        ' differs from the one stored in Tag. The Tag is updated before PreencheCGA runs.
        If Inicio = False AndAlso cmbAno.SelectedItem IsNot Nothing AndAlso cmbMes.SelectedItem IsNot Nothing AndAlso cmbMes.Tag IsNot Nothing AndAlso CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
            LimpaRegistos()
            cmbMes.Tag = cmbMes.SelectedValue
            PreencheCGA(cmbAno.SelectedValue, cmbMes.SelectedValue)
        End If
    End Sub

End Class
