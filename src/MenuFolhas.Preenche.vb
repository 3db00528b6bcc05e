' Fills a payroll-sheet screen and its three grids for a chosen year, month and funding source.
' PopulateForm loads the year and funding-source combos from the payroll services and selects the
' active year, the active month and the 111 funding source, keeping the Inicio and Inicio2 flags
' True while it does so. PreencheFolhaVencimentos decides whether the window is locked and which
' buttons show. It then loads the sheet (FolhaVenc), its deductions (FolhaVencDescontos) and a
' reference copy (FolhaVenc_Atual) into shared fields. PreencheFolhasDescricao reads those fields
' to fill the sheets grid and, for its first row, the rubrics and deductions grids. Each grid row
' keeps its DTO in Tag, and totals, comparisons and red highlighting are all worked out from these
' objects.
Imports i9.Telemetry2
Imports System.Web.HttpContext
Imports System.Drawing
Imports Database.FieldsHelper
Imports SubSonic
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarDal.DatabaseAccess
Imports InovarMais.Core
Imports Utilizadores.CookieHelper
Imports NancyCommons
Imports InovarMais.Core.DatabaseAccess

Partial Public Class MenuFolhas
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' The order is fixed: the wait cursor, both flags and the disabled dirty warnings are set
    ''' before any combo is touched, so every selection change below happens while the flags are
    ''' True. Warnings come back on only after all three selections are made.
    ''' </summary>
    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor
        Inicio = True
        Inicio2 = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' These three values are cached in fields: the name built from the caller IP, the
        ' incomplete-schedule days setting and the school NIF.
        _UtilizMexeuVencimentos = Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context))
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        _NIFEscola = UserHelper.EscolaNIFEscola

        ' Access is configured before the active period is read and the combos are built.
        DefineAcesso()

        ' The active year and month of the current school serve twice: to build the funding-source
        ' list and as the initial selections.
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)

        LimpaRegistos()
        PreencheComboAnos()
        ' The funding-source list depends on year and month, so it is built for the active pair.
        ' Inicio is cleared before the selections below, while Inicio2 stays True until all three
        ' are set.
        PreencheComboFonteFinanc(AnoActivo, MesActivo)
        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        cmbMes.SelectedValue = MesActivo
        ' The 111 source for the active year is selected by default. It matches the first row that
        ' PreencheComboFonteFinanc adds.
        cmbFF.SelectedValue = FFService.GetFF_111(AnoActivo, "") 'FONTE FINANCIAMENTO ACTUAL: 111
        Inicio2 = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds an ID/Valor table where each year is both the key and the shown text. For example,
    ''' years 2023 and 2024 give rows (2023,"2023") and (2024,"2024"). After binding, nothing is
    ''' selected and Tag is reset to -1000, as in the other combo fillers.
    ''' </summary>
    Private Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("Valor", GetType(String))

        ' An empty list leaves the combo with no items and nothing selected.
        Dim Anos As List(Of Int32) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i As Int32 = 0 To Anos.Count - 1
            dt.Rows.Add(Anos(i), Anos(i))
        Next
        ' Rows are marked unchanged before the table is bound.
        dt.AcceptChanges()
        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000
    End Sub

    ''' <summary>
    ''' Same pattern for months: each dictionary key becomes the ID and its value the shown text, in
    ''' the dictionary's enumeration order, for the school and the given year.
    ''' </summary>
    Private Sub PreencheComboMeses(Ano As Int32)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("Valor", GetType(String))

        Dim Meses As Dictionary(Of Int32, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)

        For Each mes In Meses.Keys
            dt.Rows.Add(mes, Meses.Item(mes))
        Next

        dt.AcceptChanges()
        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    ''' <summary>
    ''' Always builds exactly three rows, each showing its own number as text: 111 for the year, 123
    ''' for the year and month, and 242 for the year. If two services return the same number, two
    ''' identical rows appear.
    ''' </summary>
    Public Sub PreencheComboFonteFinanc(Ano As Int32, Mes As Int32)
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("Valor", GetType(String))

        ' Each service is called twice per row, once for the ID and once for the text.
        dt.Rows.Add(FFService.GetFF_111(Ano, ""), CStr(FFService.GetFF_111(Ano, "")))

        dt.Rows.Add(FFService.GetFF_123(Ano, Mes, ""), CStr(FFService.GetFF_123(Ano, Mes, "")))

        dt.Rows.Add(UtilVencimentosService.GetFF242(Ano), CStr(UtilVencimentosService.GetFF242(Ano)))

        dt.AcceptChanges()
        Gui.FillCombo(cmbFF, dt, "Valor", "ID")
        cmbFF.SelectedItem = Nothing
        cmbFF.Tag = -1000
    End Sub

    ''' <summary>
    ''' Sums every row of the sheets grid. The sheet value comes from the DTO in Tag, while discount
    ''' and net come from the cells, so every row must carry a Tag as PreencheFolhasDescricao sets.
    ''' Each total is rounded to two decimals, then formatted. For example, rows with values 1000.50
    ''' and 250.25 give 1250.75.
    ''' </summary>
    Private Sub CalculaTotalFolhas()
        Dim TotalFolhas As Double = 0.0
        Dim TotalDesconto As Double = 0.0
        Dim TotalLiquido As Double = 0.0
        For Each dr As DataGridViewRow In DGDescricaoFolhas.Rows
            Dim obj As DTOFolhaVencimentosDescricao = dr.Tag
            TotalFolhas += obj.Valor_Folha
            ' The cell values added here are the Double values PreencheFolhasDescricao placed in
            ' the discount and net columns.
            TotalDesconto += dr.Cells(dgtTdesconto.Name).Value
            TotalLiquido += dr.Cells(dgtVLiquido.Name).Value
        Next

        txtTotalFolhas.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalFolhas, 2))
        txtTotalDesc.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalDesconto, 2))
        txtTotalLiquido.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalLiquido, 2))
    End Sub

    ''' <summary>
    ''' Uses each row's DTO Valor_Total rather than the cell, so sorting or cell styling does not
    ''' affect the total.
    ''' </summary>
    Private Sub CalculaTotalRubricas()
        Dim TotalRubricas As Double = 0.0

        For Each dr As DataGridViewRow In DGRubricasPorFolha.Rows
            Dim obj As DTOFolhaVencDescrRubricas = dr.Tag
            TotalRubricas += obj.Valor_Total
        Next

        txtTotalRubricas.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalRubricas, 2))
    End Sub

    ''' <summary>
    ''' Sums Valor_Descontar from each row's DTO into txtTOTAL. An empty grid yields 0.
    ''' </summary>
    Private Sub CalculaTotalDescontos()
        Dim TotalDescontos As Double = 0.0
        For Each dr As DataGridViewRow In DGDescricaoTipoDesconto.Rows
            Dim obj As DTODescontos = dr.Tag
            TotalDescontos += obj.Valor_Descontar
        Next
        txtTOTAL.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalDescontos, 2))
    End Sub

    ''' <summary>
    ''' Replaces the deductions grid contents. Each row shows the abbreviation and amount, keeps the
    ''' DTO in Tag and shows the full deduction name as its tooltip.
    ''' </summary>
    Private Sub PreencheDescontosFolha(L As List(Of DTODescontos))
        Me.Cursor = Cursors.WaitCursor
        DGDescricaoTipoDesconto.Clear()

        For Each obj As DTODescontos In L
            DGDescricaoTipoDesconto.Rows.Add(obj.Abreviatura, obj.Valor_Descontar)
            Dim r As DataGridViewRow = DGDescricaoTipoDesconto.LastRow
            r.Tag = obj
            r.Cells(0).ToolTipText = obj.Desconto
        Next

        ' Rows are sorted by abbreviation after all are added. The total is read from the tags, so
        ' the sort does not change it.
        DGDescricaoTipoDesconto.Sort(DGDescricaoTipoDesconto.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        CalculaTotalDescontos()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lock rule: administrators and the final Else follow the year/month lock stored for the
    ''' school, and consulta users are always locked. The third branch locks when the school uses
    ''' process management but not for payroll, and the responsible key differs from the user's. In
    ''' VB, Not binds looser than =, so that last test is Not (FK = PK). Plain And evaluates all
    ''' three terms.
    ''' </summary>
    Private Sub PreencheFolhaVencimentos(Ano As Int32, Mes As Int32, FF As Int32)
        Me.Cursor = Cursors.WaitCursor
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta Then
            'Utilizador Consulta sempre bloqueado
            BloquearJanela = True
        ElseIf UserHelper.EscolaUsaGestaoProcessos And Not UserHelper.EscolaUsaGestaoProcessosVenc And Not UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
            BloquearJanela = True
        Else
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        End If

        ' Each button needs an unlocked window plus its own permission from confp: Gravar needs
        ' edit or create, Recalcular needs edit, Nova Rubrica needs create, and Apagar needs
        ' delete.
        btGravar.Visible = Not BloquearJanela AndAlso (confp.PEditar OrElse confp.PCriar)
        btRecalcular.Visible = Not BloquearJanela AndAlso confp.PEditar
        btNovaRubrica.Visible = Not BloquearJanela AndAlso confp.PCriar
        btApagarRubrica.Visible = Not BloquearJanela AndAlso confp.PApagar

        ' The replenishment button is considered only when unlocked, for October 2014 on that
        ' year's 111 source. It shows only if the auxiliary service reports that those sheets do
        ' not yet exist.
        If Not BloquearJanela AndAlso (Ano = 2014 And Mes = 10 And FF = FFService.GetFF_111(Ano, "")) Then
            Dim aux = New AuxiliosService
            btReposicaoSetembro2014.Visible = Not aux.CheckJaCriouFolhasReposicaoEntidadePatrSet2014()
        Else
            btReposicaoSetembro2014.Visible = False
        End If

        ' FolhaVenc must be loaded first because the deductions calculation takes it as an
        ' argument. Both calls pass False in the sixth position.
        FolhaVenc = ServicoFolhasVenc.DaDadosFolhaVencimentos(UserHelper.IDDaEscola, Ano, Mes, FF, UserHelper.EscolaEscolaContinente, False, UserHelper.TratarNumDiasSSHorIncompletos, True, UserHelper.EscolaNIFEscola)
        FolhaVencDescontos = ServicoFolhasVenc.CalculaFolhasVencimentosDescontos(UserHelper.IDDaEscola, Ano, Mes, FF, UserHelper.EscolaEscolaContinente, False, UserHelper.TratarNumDiasSSHorIncompletos, FolhaVenc, UserHelper.EscolaNIFEscola)

        ' For an imported sheet, the reference is the same object as FolhaVenc. Otherwise a second
        ' load with the sixth argument True becomes the reference that the grids compare against.
        If ServicoFolhasVenc.CheckFolhaVencimentosImportada(UserHelper.IDDaEscola, Ano, Mes, FF) Then
            FolhaVenc_Atual = FolhaVenc
        Else
            FolhaVenc_Atual = ServicoFolhasVenc.DaDadosFolhaVencimentos(UserHelper.IDDaEscola, Ano, Mes, FF, UserHelper.EscolaEscolaContinente, True, UserHelper.TratarNumDiasSSHorIncompletos, True, UserHelper.EscolaNIFEscola)
        End If

        ' All three grids are refilled before the calculated-state check below.
        PreencheFolhasDescricao()

        ' A key of 0 marks a sheet that has not been calculated: the save button turns red and the
        ' log is emptied. Otherwise the creation and last-change dates are shown.
        If FolhaVenc.PK_FolhaVencimentos = 0 Then 'não estão calculadas 
            lbLog.Text = ""
            btGravar.ForeColor = Color.Red
        Else
            btGravar.ForeColor = Color.FromArgb(36, 152, 181)
            Dim DataCriacao As String
            Dim DataModificacao As String

            DataCriacao = ServicoFolhasVenc.DaDataCriacaoFolhaVencimentos(FolhaVenc.PK_FolhaVencimentos)
            DataModificacao = ServicoFolhasVenc.DaUltimaDataAlteracaoFolhaVencimentos(FolhaVenc.PK_FolhaVencimentos)

            lbLog.Text = "Criado em " & DataCriacao & ", ultima alteração em " & DataModificacao & ""
        End If

        ' New Sheet shows only when unlocked, with edit or create permission, and when the grid
        ' ended up empty. Rows hidden by the filter in PreencheFolhasDescricao do not count, so a
        ' sheet whose rows were all filtered out also shows the button.
        If Not BloquearJanela Then
            If confp.PEditar OrElse confp.PCriar Then
                If DGDescricaoFolhas.Rows.Count = 0 Then
                    btNovaFolha.Visible = True 'Não tem folhas, deve poder criar novas
                Else
                    btNovaFolha.Visible = False
                End If
            Else
                btNovaFolha.Visible = False
            End If
        Else
            btNovaFolha.Visible = False
        End If

        ' The reporting helper gets the same sheet object that the screen shows.
        ReportingHelper.Reporting_Folha_Vencimentos = FolhaVenc

        ' Copies Gravar's visibility, so it must run after Gravar is set above.
        btMudarFF.Visible = btGravar.Visible
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the sheets grid from FolhaVenc and fills the rubric and deduction grids for its
    ''' first row. This needs FolhaVenc, FolhaVencDescontos and FolhaVenc_Atual to be loaded first.
    ''' </summary>
    Private Sub PreencheFolhasDescricao()
        DGDescricaoFolhas.Clear()
        DGRubricasPorFolha.Clear()
        DGDescricaoTipoDesconto.Clear()

        For Each fol As DTOFolhaVencimentosDescricao In FolhaVenc.FolhaVenc_Descricao
            Dim FK_FolhaVencDescricao As Int32 = fol.PK_FolhaVencDescricao
            Dim Descricao_Folha As String = fol.Descricao_Folha

            'Aquelas entidades que têm empresa para pagar SS então não vão calcular SS
            'Não entram na listagem, para não serem mostradas
            If Not UserHelper.EscolaMultiMoeda OrElse Not fol.EntidadePatronal_SS OrElse UserHelper.EscolaPortuguesaSaoTomePrincipe Then

                Dim FolhaVencDescontos_Descricao As DTOFolhaVencimentosDescontos = Nothing

                'All Employee Deduction Types
                If FK_FolhaVencDescricao = 0 Then
                    FolhaVencDescontos_Descricao = FolhaVencDescontos.Find(Function(item As DTOFolhaVencimentosDescontos) item.FK_FolhaVencDescricao = -1) 'All Employee Deduction Types
                Else
                    FolhaVencDescontos_Descricao = FolhaVencDescontos.Find(Function(item As DTOFolhaVencimentosDescontos) item.FK_FolhaVencDescricao = FK_FolhaVencDescricao)
                End If

                Dim FolhaVenc_Atual_Descricao As DTOFolhaVencimentosDescricao = Nothing

                If FolhaVenc_Atual IsNot Nothing Then
                    ' The reference row must have the same key and FK_Vinculo -1. Plain And
                    ' evaluates both terms.
                    FolhaVenc_Atual_Descricao = FolhaVenc_Atual.FolhaVenc_Descricao.Find(Function(item As DTOFolhaVencimentosDescricao) item.PK_FolhaVencDescricao = FK_FolhaVencDescricao And item.FK_Vinculo = -1)
                End If

                Dim TotalDescontos As Double = 0.0
                Dim VLiquido As Double = 0.0
                Dim ValorFolhaAtual As Double = 0.0

                ' With a deduction entry, its totals are used. Without one, an FK_Vinculo -1 row
                ' shows its sheet value as net with zero discount. Other rows without an entry
                ' show 0 and 0.
                If FolhaVencDescontos_Descricao IsNot Nothing Then
                    TotalDescontos = FolhaVencDescontos_Descricao.Total_Descontos
                    VLiquido = FolhaVencDescontos_Descricao.Valor_Liquido
                ElseIf TotalDescontos = 0.0 AndAlso VLiquido = 0.0 AndAlso fol.FK_Vinculo = -1 Then
                    VLiquido = fol.Valor_Folha
                End If

                'Se for CGA, ADSE ou SS, não há TotalDesconto,  Funcionários. NÃO Começam a descontar neste ano. VLiquido = Valor da Folha
                If fol.EntidadePatronal_ADSE Or fol.EntidadePatronal_CGA Or fol.EntidadePatronal_SS Then
                    VLiquido = fol.Valor_Folha
                    TotalDescontos = 0.0
                End If

                If FolhaVenc_Atual_Descricao IsNot Nothing Then
                    ValorFolhaAtual = FolhaVenc_Atual_Descricao.Valor_Folha
                End If

                DGDescricaoFolhas.Rows.Add(Descricao_Folha, fol.Numero_Folha, fol.Valor_Folha, TotalDescontos, VLiquido, fol.Data_Pagamento) ' TotalDesconto Automático, 

                Dim ultima_linha As DataGridViewRow = DGDescricaoFolhas.LastRow

                ' Red is used only for rows with FK_Vinculo other than -1 whose value differs from
                ' the reference value. The reference is 0 when no reference row was found.
                If fol.Valor_Folha <> ValorFolhaAtual AndAlso
                    fol.FK_Vinculo <> -1 Then

                    If fol.EntidadePatronal_SS Then
                        Dim OK As Boolean = True

                        'Folha SS Corrigida pelo Ficheiro SS que foi importada, ou já corrigida noutro mês.
                        If ServicoFolhasVenc.checkFolhaSSCorrigidaPeloFicheiroSS(fol.PK_FolhaVencDescricao) OrElse ServicoFolhasVenc.checkFolhaSSTemOutroMes_Adicional(fol.PK_FolhaVencDescricao, cmbAno.SelectedValue, cmbMes.SelectedValue) Then
                            OK = False
                        End If

                        If OK Then
                            ultima_linha.DefaultCellStyle.ForeColor = Color.Red
                        End If
                    Else
                        ultima_linha.DefaultCellStyle.ForeColor = Color.Red
                    End If
                End If
                ' The net column is bold on every row shown.
                ultima_linha.Cells(dgtVLiquido.Name).Style.Font = New Font("Tahoma", 7.0F, FontStyle.Bold)

                ' This Tag is what the totals and the first-row rubric fill read back.
                ultima_linha.Tag = fol 'DTO, para guardar
            End If
        Next

        ' With at least one row, the first row is selected and its rubrics and then its deductions
        ' are loaded. With no rows, the rubric and deduction grids stay cleared.
        If DGDescricaoFolhas.Rows.Count > 0 Then
            DGDescricaoFolhas.CurrentCell = DGDescricaoFolhas.Rows(0).Cells(0)
            DGDescricaoFolhas.CurrentRow.Selected = True
            Dim obj As DTOFolhaVencimentosDescricao = DGDescricaoFolhas.Rows(0).Tag
            ' Rubrics must be filled before deductions because PreencheRubricasFolha also clears
            ' the deductions grid.
            PreencheRubricasFolha(obj.Descricao_Folha, obj.FolhaVencDescr_Rubricas)
            Dim FK_FolhaVencDescricao As Int32 = obj.PK_FolhaVencDescricao
            Dim NomeFolha As String = obj.Descricao_Folha

            Dim FolhaVencDescontos_Descricao As DTOFolhaVencimentosDescontos = Nothing

            'All Employee Deduction Types
            If FK_FolhaVencDescricao = 0 Then
                FolhaVencDescontos_Descricao = FolhaVencDescontos.Find(Function(item As DTOFolhaVencimentosDescontos) item.FK_FolhaVencDescricao = -1) 'All Employee Deduction Types
            Else
                FolhaVencDescontos_Descricao = FolhaVencDescontos.Find(Function(item As DTOFolhaVencimentosDescontos) item.FK_FolhaVencDescricao = FK_FolhaVencDescricao)
            End If

            ' Without a matching entry, the deductions grid stays empty and txtTOTAL is not
            ' recalculated here.
            If FolhaVencDescontos_Descricao IsNot Nothing Then
                PreencheDescontosFolha(FolhaVencDescontos_Descricao.Descontos_Folha)
            End If

        End If

        ' Runs even with an empty grid, writing zero totals.
        CalculaTotalFolhas()
    End Sub

    ''' <summary>
    ''' Clears the rubric and deduction grids and finds the reference sheet by name (not key) with
    ''' FK_Vinculo -1. It adds one row per rubric with eight activity values and a total, and marks
    ''' in red the cells that differ from the reference rubric with the same sigla. Finally it lays
    ''' out the columns, sorts the rows and recomputes the total.
    ''' </summary>
    Private Sub PreencheRubricasFolha(NomeFolha As String, L As List(Of DTOFolhaVencDescrRubricas))
        Me.Cursor = Cursors.WaitCursor

        ' There is one flag per activity column. A flag is set when any rubric has a nonzero value
        ' there, and columns whose flag stays False are hidden.
        Dim Tem190 As Boolean = False
        Dim Tem191 As Boolean = False
        Dim Tem192 As Boolean = False
        Dim Tem197 As Boolean = False
        Dim Tem198 As Boolean = False
        Dim Tem199 As Boolean = False
        Dim Tem957 As Boolean = False
        Dim Tem519 As Boolean = False

        DGRubricasPorFolha.Clear()
        DGDescricaoTipoDesconto.Clear()

        Dim FolhaVenc_Atual_Descricao As DTOFolhaVencimentosDescricao = Nothing
        If FolhaVenc_Atual IsNot Nothing Then
            FolhaVenc_Atual_Descricao = FolhaVenc_Atual.FolhaVenc_Descricao.Find(Function(item As DTOFolhaVencimentosDescricao) item.Descricao_Folha = NomeFolha And item.FK_Vinculo = -1)
        End If

        For Each obj As DTOFolhaVencDescrRubricas In L
            Dim Rubrica As String = obj.Sigla_Rubrica

            Dim FolhaVenc_Atual_Descricao_Rubricas As DTOFolhaVencDescrRubricas = Nothing
            If FolhaVenc_Atual_Descricao IsNot Nothing Then
                ' The first reference rubric with the same sigla is used. Without a match, none of
                ' this row's cells turn red.
                FolhaVenc_Atual_Descricao_Rubricas = FolhaVenc_Atual_Descricao.FolhaVencDescr_Rubricas.Find(Function(item As DTOFolhaVencDescrRubricas) item.Sigla_Rubrica = Rubrica)
            End If

            If obj.Activ190_Valor <> 0.0 Then
                Tem190 = True
            End If
            If obj.Activ191_Valor <> 0.0 Then
                Tem191 = True
            End If
            If obj.Activ192_Valor <> 0.0 Then
                Tem192 = True
            End If
            If obj.Activ197_Valor <> 0.0 Then
                Tem197 = True
            End If
            If obj.Activ198_Valor <> 0.0 Then
                Tem198 = True
            End If
            If obj.Activ199_Valor <> 0.0 Then
                Tem199 = True
            End If
            If obj.Activ957_Valor <> 0.0 Then
                Tem957 = True
            End If
            If obj.Activ519_Valor <> 0.0 Then
                Tem519 = True
            End If

            DGRubricasPorFolha.Rows.Add(obj.Sigla_Rubrica, obj.Activ190_Valor, obj.Activ191_Valor, obj.Activ192_Valor,
                                        obj.Activ197_Valor, obj.Activ198_Valor, obj.Activ199_Valor,
                                        obj.Activ957_Valor, obj.Activ519_Valor, obj.Valor_Total)

            Dim r As DataGridViewRow = DGRubricasPorFolha.LastRow
            r.Tag = obj
            r.Cells(0).ToolTipText = obj.Descricao_Rubrica

            ' Cells are compared with exact Double inequality, so any difference at all turns the
            ' cell red.
            If FolhaVenc_Atual_Descricao_Rubricas IsNot Nothing Then
                If FolhaVenc_Atual_Descricao_Rubricas.Activ190_Valor <> obj.Activ190_Valor Then
                    r.Cells(dgtValor190.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ191_Valor <> obj.Activ191_Valor Then
                    r.Cells(dgtValor191.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ192_Valor <> obj.Activ192_Valor Then
                    r.Cells(dgtValor192.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ197_Valor <> obj.Activ197_Valor Then
                    r.Cells(dgtValor197.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ198_Valor <> obj.Activ198_Valor Then
                    r.Cells(dgtValor198.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ199_Valor <> obj.Activ199_Valor Then
                    r.Cells(dgtValor199.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ957_Valor <> obj.Activ957_Valor Then
                    r.Cells(dgtValor957.Name).Style.ForeColor = Color.Red
                End If
                If FolhaVenc_Atual_Descricao_Rubricas.Activ519_Valor <> obj.Activ519_Valor Then
                    r.Cells(dgtValor519.Name).Style.ForeColor = Color.Red
                End If
            End If

            r.Cells(dgtTotal.Name).Style.Font = New Font("Tahoma", 7.0F, FontStyle.Bold)
        Next

        ' The layout is set before sorting by sigla, and the total is computed from the tags
        ' afterwards.
        DesignGridRubricas(Tem190, Tem191, Tem192, Tem197, Tem198, Tem199, Tem957, Tem519)

        DGRubricasPorFolha.Sort(DGRubricasPorFolha.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        CalculaTotalRubricas()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows only the flagged activity columns and sets six headers from ActivService using the
    ''' selected year. The 957 and 519 headers are left unchanged. It counts the hidden columns to
    ''' resize the grid and move the controls to its right.
    ''' </summary>
    Private Sub DesignGridRubricas(Tem190 As Boolean, Tem191 As Boolean, Tem192 As Boolean, Tem197 As Boolean, Tem198 As Boolean, Tem199 As Boolean, Tem957 As Boolean, Tem519 As Boolean)

        Dim RubColunas As Int32 = 0

        'Activ 190
        DGRubricasPorFolha.Columns(dgtValor190.Name).Visible = Tem190
        DGRubricasPorFolha.Columns(dgtValor190.Name).HeaderText = ActivService.GetAtiv_190(cmbAno.SelectedValue).ToString
        If Tem190 = False Then
            RubColunas += 1
        End If

        'Activ 191
        DGRubricasPorFolha.Columns(dgtValor191.Name).Visible = Tem191
        DGRubricasPorFolha.Columns(dgtValor191.Name).HeaderText = ActivService.GetAtiv_191(cmbAno.SelectedValue, UserHelper.EscolaNIFEscola).ToString
        If Tem191 = False Then
            RubColunas += 1
        End If

        'Activ 192
        DGRubricasPorFolha.Columns(dgtValor192.Name).Visible = Tem192
        DGRubricasPorFolha.Columns(dgtValor192.Name).HeaderText = ActivService.GetAtiv_192(cmbAno.SelectedValue, UserHelper.EscolaNIFEscola).ToString
        If Tem192 = False Then
            RubColunas += 1
        End If

        'Activ 197
        DGRubricasPorFolha.Columns(dgtValor197.Name).Visible = Tem197
        DGRubricasPorFolha.Columns(dgtValor197.Name).HeaderText = ActivService.GetAtiv_197(cmbAno.SelectedValue).ToString
        If Tem197 = False Then
            RubColunas += 1
        End If

        'Activ 198
        DGRubricasPorFolha.Columns(dgtValor198.Name).Visible = Tem198
        DGRubricasPorFolha.Columns(dgtValor198.Name).HeaderText = ActivService.GetAtiv_198(cmbAno.SelectedValue).ToString
        If Tem198 = False Then
            RubColunas += 1
        End If

        'Activ 199
        DGRubricasPorFolha.Columns(dgtValor199.Name).Visible = Tem199
        DGRubricasPorFolha.Columns(dgtValor199.Name).HeaderText = ActivService.GetAtiv_199(cmbAno.SelectedValue).ToString
        If Tem199 = False Then
            RubColunas += 1
        End If

        'Activ 957
        DGRubricasPorFolha.Columns(dgtValor957.Name).Visible = Tem957
        If Tem957 = False Then
            RubColunas += 1
        End If

        'Activ 519
        DGRubricasPorFolha.Columns(dgtValor519.Name).Visible = Tem519
        If Tem519 = False Then
            RubColunas += 1
        End If

        'Resizar grid.
        If RubColunas = 0 Then
            DGRubricasPorFolha.Width = 584
            DGDescricaoTipoDesconto.Left = 1054
            btApagarRubrica.Left = 1027
            btNovaRubrica.Left = 1005
            lbTotalRubricas.Left = 910
            txtTotalRubricas.Left = 957
            lbTotalDescontos.Left = 1078
            txtTOTAL.Left = 1125
        Else
            DGRubricasPorFolha.Width = 584 - (RubColunas * 61) + 65
            DGDescricaoTipoDesconto.Left = 1054 - (RubColunas * 61) + 65
            btApagarRubrica.Left = 1027 - (RubColunas * 61) + 65
            btNovaRubrica.Left = 1005 - (RubColunas * 61) + 65
            lbTotalRubricas.Left = 910 - (RubColunas * 61) + 65
            txtTotalRubricas.Left = 957 - (RubColunas * 61) + 65
            lbTotalDescontos.Left = 1078 - (RubColunas * 61) + 65
            txtTOTAL.Left = 1125 - (RubColunas * 61) + 65
        End If
    End Sub

End Class
