' Loads and saves one school's salary settings for the civil year active in the session, and shows
' its family-allowance brackets and disability bonuses. PopulateForm sets validators, fills the
' hours combos, then the general values, the allowance grid and the bonus grid, and applies access
' last. All of this runs while the unsaved-changes warning is off. The general values sit in the
' shared Dados object; CmdGravar_Click writes the edited fields back into it and saves it.
' Double-clicking a grid row opens an edit dialog for the DTO kept in that row's Tag, and the row
' is refreshed from the database when the dialog reports a save.
Imports SubSonic

Imports Telerik
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Imports i9.Gestao.Common.ExportData

Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

Imports InovarDal
Imports InovarDal.DALPESSOAL

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms

Imports Relatorios.Transaction
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports i9.Apps2.Components.DataGrid
Imports System.ComponentModel

Partial Public Class TabGerais
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    ''' <summary>
    ''' DefineAcesso matches this value against each access-profile entry's parent-menu description.
    ''' </summary>
    ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    ''' <summary>
    ''' DefineAcesso matches this value against each access-profile entry's submenu description.
    ''' </summary>
    ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Tabelas"
        End Get
    End Property


    ''' <summary>
    ''' Entry point that fills the whole control; it must run before the user edits or saves
    ''' anything, because CmdGravar_Click relies on the Dados object loaded here.
    ''' </summary>
    Public Sub PopulateForm()

        ' The cursor is set back to default only at the end of the method.
        Me.Cursor = Cursors.WaitCursor

        'Desliga os avisos antes de preencher a form
        dirtyWarning.SetWarningsToEnableTo(False)
        ' Warnings stay off while fields are filled, so that the values set by code do not count
        ' as user edits.
        dirtyWarning.SetOriginalWarningControlTemplate()

        '''''''''''''''''''''''''''
        ' Atribui validadores
        '''''''''''''''''''''''''''
        Me.txtSubRefeicao.Validator = Utils.PositiveAndNegativeDecimal_V2
        ' Every numeric text box gets the same validator, which by its name accepts signed
        ' decimals.
        Me.txtIndice100Docentes.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtIndice100NaoDocentes.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtIndice100HorasExtraordinarias.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAbonoParaFalhas.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtAbonoFalhasIsentoIRS.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef1HoraExtraordinario_Diurno_D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef1HoraExtraordinario_Diurno_ND.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef1HoraExtraordinario_Nocturno_D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef1HoraExtraordinario_Nocturno_ND.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef2HoraExtraordinario_Diurno_D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef2HoraExtraordinario_Diurno_ND.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef2HoraExtraordinario_Nocturno_D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' For these schools the day and night labels are repurposed as location labels; only the
        ' captions change, and the fields and stored properties stay the same.
        If UserHelper.EscolaPortuguesaAngola Then
            lblDiurno_1D.Text = "Coef. 1ª Hora Extr. (Luanda)"
            lblDiurno_2D.Text = "Coef. 2ª Hora Extr. (Luanda)"
            lblNoturno_1D.Text = "Coef. 1ª Hora Extr. (Portugal)"
            lblNoturno_2D.Text = "Coef. 2ª Hora Extr. (Portugal)"
            lblDiurno_1N.Text = "Coef. 1ª Hora Extr. (Luanda)"
            lblDiurno_2N.Text = "Coef. 2ª Hora Extr. (Luanda)"
            lblNoturno_1N.Text = "Coef. 1ª Hora Extr. (Portugal)"
            lblNoturno_2N.Text = "Coef. 2ª Hora Extr. (Portugal)"
        End If

        ' The combos must be bound before PreencheDadosGerais, which selects the stored hours by
        ' value; with no data source there would be nothing to match.
        Me.txtMajoracaoFamiliasMonoparentais.Validator = Utils.PositiveAndNegativeDecimal_V2
        PreencheComboHorario()
        PreencheDadosGerais()
        PreencheSubsidioFamiliar()
        PreencheBonificacoes()

        ' The non-teaching hours combo is filled and saved in every case, but it is made visible
        ' only for multi-currency schools.
        If UserHelper.EscolaMultiMoeda Then
            Me.lblHorarioNaoDocente.Visible = True
            Me.CmbTotalHorasNaoDocente.Visible = True
        End If

        ' Access runs after the grids are filled, and it may detach their double-click handlers.
        DefineAcesso()

        'liga o warning ao salvar a form
        dirtyWarning.SetWarningsToEnableTo(True)

        ' Restores the cursor set to wait at the start.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds the fixed list of weekly-hours options, where ID and display text are the same
    ''' number.
    ''' </summary>
    Private Sub PreencheComboHorario()
        Dim Tabela As New DataTable

        ' Both columns are Double so that SelectedValue compares equal to the Double values stored
        ' in Dados.
        Tabela.Columns.Add("ID", GetType(Double))
        Tabela.Columns.Add("Descricao", GetType(Double))
        Tabela.AcceptChanges()
        ' Options are 0, 35 and 40, plus 24 and 48 for multi-currency schools, e.g. a
        ' multi-currency school sees 0, 24, 35, 40, 48 in that order.
        Tabela.Rows.Add(0, 0)
        If UserHelper.EscolaMultiMoeda Then Tabela.Rows.Add(24, 24)
        Tabela.Rows.Add(35, 35)
        Tabela.Rows.Add(40, 40)
        If UserHelper.EscolaMultiMoeda Then Tabela.Rows.Add(48, 48)
        Tabela.AcceptChanges()

        Me.CmbTotalHorasDocente.DataSource = Tabela.DefaultView
        Me.CmbTotalHorasDocente.DisplayMember = "Descricao"
        Me.CmbTotalHorasDocente.ValueMember = "ID"
        ' Starts with no selection; PreencheDadosGerais then selects the stored value.
        Me.CmbTotalHorasDocente.SelectedItem = Nothing

        ' The second combo gets a copy of the table, so each combo has its own view and selecting
        ' in one does not move the other.
        Me.CmbTotalHorasNaoDocente.DataSource = Tabela.Copy().DefaultView
        Me.CmbTotalHorasNaoDocente.DisplayMember = "Descricao"
        Me.CmbTotalHorasNaoDocente.ValueMember = "ID"
        Me.CmbTotalHorasNaoDocente.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Loads the general values for the current school and active civil year into the shared Dados
    ''' field, then copies them into the controls.
    ''' </summary>
    Private Sub PreencheDadosGerais()
        '''''''''''''''''''''''''''
        ' Dados individuais
        '''''''''''''''''''''''''''
        Dados = ServicoTabelas.DaValoresTabelaGeralVencimentos(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao)

        Me.txtSubRefeicao.Text = Dados.Subsidio_Refeicao

        Me.txtIndice100Docentes.Text = Dados.Indice100_Docentes

        Me.txtIndice100NaoDocentes.Text = Dados.Indice100_NDocentes

        Me.txtIndice100HorasExtraordinarias.Text = Dados.Indice100_HorasExtras

        Me.txtAbonoParaFalhas.Text = Dados.Valor_AbonoFalhas

        Me.txtAbonoFalhasIsentoIRS.Text = Dados.AbonoFalhas_ValorIsencaoIRS

        Me.txtCoef1HoraExtraordinario_Diurno_D.Text = Dados.CoefD_1Diurno
        Me.txtCoef2HoraExtraordinario_Diurno_D.Text = Dados.CoefD_2Diurno

        Me.txtCoef1HoraExtraordinario_Nocturno_D.Text = Dados.CoefD_1Nocturno
        Me.txtCoef2HoraExtraordinario_Nocturno_D.Text = Dados.CoefD_2Nocturno

        Me.CmbTotalHorasDocente.SelectedValue = Dados.Horario_Docente

        Me.txtCoef1HoraExtraordinario_Diurno_ND.Text = Dados.CoefND_1Diurno
        Me.txtCoef2HoraExtraordinario_Diurno_ND.Text = Dados.CoefND_2Diurno

        Me.txtCoef1HoraExtraordinario_Nocturno_ND.Text = Dados.CoefND_1Nocturno
        Me.txtCoef2HoraExtraordinario_Nocturno_ND.Text = Dados.CoefND_2Nocturno

        ' Dados stores the non-teaching hours here, and CmdGravar_Click writes them back to the
        ' same property.
        Me.CmbTotalHorasNaoDocente.SelectedValue = Dados._HorarioNaoDocente

        Me.txtMajoracaoFamiliasMonoparentais.Text = Dados.Familias_Monoparentais


    End Sub

    ''' <summary>
    ''' Rebuilds the family-allowance grid for the active civil year and adapts its columns to that
    ''' year's rules.
    ''' </summary>
    Private Sub PreencheSubsidioFamiliar()

        'Vai preencher a lista de escalões de subsidio familiar VALIDOS PARA O ANO

        DGSubsidioFamiliar.Clear()

        ' Helper used only to work out the single-parent percentage shown in the last column.
        Dim util As New UtilVencimentosNew

        Dim subs = ServicoSubFamiliar.DaListaTabelaSubsidioFamiliar(UserHelper.AnoCivilAtivoNaSessao)

        For Each sub_ As DTOTabelaSubsidioFamiliar In subs
            ' Quando ano >= 2021 o escalao 6 foi eliminado
            Dim PercSub As String
            ' From 2021 onward the bracket named "6" is left out of the grid entirely.
            If sub_.Nome_Escalao = "6" AndAlso UserHelper.AnoCivilAtivoNaSessao >= 2021 Then Continue For
            ' The helper's result is multiplied by 100 and suffixed with "%", e.g. 0.35 becomes
            ' "35%"; a non-numeric bracket name is passed as bracket 0.
            PercSub = util.GetValorSubsidioMonoparental(UserHelper.AnoCivilAtivoNaSessao, If(IsNumeric(sub_.Nome_Escalao), CInt(sub_.Nome_Escalao), 0), 0) * 100 & "%"

            ' The argument order must follow the grid's column order: bracket, lower and upper
            ' income limit, the three age-band amounts, then the percentage.
            DGSubsidioFamiliar.Rows.Add(sub_.Nome_Escalao, sub_.Limite_Inferior, sub_.Limite_Superior,
                                        sub_.Ate12_Meses, sub_._Entre12e36Meses, sub_.Maior12_Meses, PercSub)
            ' The DTO kept in Tag is what the double-click handler edits and what the refresh
            ' handler updates.
            DGSubsidioFamiliar.LastRow.Tag = sub_
        Next

        ' The single-parent percentage column is shown only from 2023.
        dgtMajorMonoParental.Visible = UserHelper.AnoCivilAtivoNaSessao >= 2023

        ' From 2017 all three age-band columns stay and the income-from column is narrowed to 50.
        If UserHelper.AnoCivilAtivoNaSessao >= 2017 Then
            'O valor de rendimentos alterou

            dgtRendimentosDe.Width = 50
        Else
            ' Before 2017 only two age bands exist, so the middle column is hidden and the last
            ' one is labelled "> 12 M".
            dgtEntre12e36.Visible = False
            dgtMaior12Meses.HeaderText = "> 12 M"
        End If

        ' From 2019 the headers use the 36- and 72-month bands, e.g. for 2020 the three headers
        ' read "Até 36 M", "36 - 72" and "> 72 M".
        If UserHelper.AnoCivilAtivoNaSessao >= 2019 Then
            dgtAte12Meses.HeaderText = "Até 36 M"
            dgtEntre12e36.HeaderText = "36 - 72"
            dgtMaior12Meses.HeaderText = "> 72 M"
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the disability-bonus grid for the school and active year, one row per DTO.
    ''' </summary>
    Private Sub PreencheBonificacoes()
        '''''''''''''''''''''''''''
        ' Popula o grid bonificacoes
        '''''''''''''''''''''''''''
        DGBonificacoesDeficiencia.Clear()
        For Each boni As DTOTabelaBonifDeficiencia In ServicoTabelas.DaListaBonificacoesDeficiencia(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao)
            ' Column 0 holds the description and column 1 the amount; ActualizaLinhaBonificacao
            ' refreshes column 1 by index.
            DGBonificacoesDeficiencia.Rows.Add(boni.Descricao_Valor, boni.Valor_Bonificacao)
            DGBonificacoesDeficiencia.LastRow.Tag = boni
        Next

    End Sub

    ''' <summary>
    ''' Reads every field, writes them into the Dados object loaded by PreencheDadosGerais, and
    ''' saves it for the school and active year with the user's log info.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Me.Cursor = Cursors.WaitCursor

        '''''''''''''''''''''''''''''
        ' Cria variaveis para os valores
        '''''''''''''''''''''''''''''

        Dim SubsidioRefeicao As Double = 0
        ' Each value defaults to 0, so a blank or non-numeric field is saved as zero rather than
        ' left unchanged.
        Dim Indice100Docentes As Double = 0
        Dim Indice100NaoDocentes As Double = 0
        Dim Indice100HorasExtraordinarias As Double = 0
        Dim AbonoFalhas As Double = 0
        Dim AbonoFalhasIsencaoIRS As Double = 0
        Dim Coeficiente1HorasExtraDiurnoD As Double = 0
        Dim Coeficiente1HorasExtraNocturnoD As Double = 0
        Dim Coeficiente2HorasExtraDiurnoD As Double = 0
        Dim Coeficiente2HorasExtraNocturnoD As Double = 0
        Dim TotalHorasDocente As Double = 0
        Dim Coeficiente1HorasExtraDiurnoND As Double = 0
        Dim Coeficiente1HorasExtraNocturnoND As Double = 0
        Dim Coeficiente2HorasExtraDiurnoND As Double = 0
        Dim Coeficiente2HorasExtraNocturnoND As Double = 0
        Dim TotalHorasNaoDocente As Double = 0
        ' A Double starts at 0 without an initializer, so this behaves like the others.
        Dim MajorMonoParentais As Double

        '''''''''''''''''''''''''''''
        ' Atribui Valores
        '''''''''''''''''''''''''''''
        If IsNumeric(Me.txtSubRefeicao.Text) Then SubsidioRefeicao = CDbl(Me.txtSubRefeicao.Text)
        If IsNumeric(Me.txtIndice100Docentes.Text) Then Indice100Docentes = CDbl(Me.txtIndice100Docentes.Text)
        If IsNumeric(Me.txtIndice100NaoDocentes.Text) Then Indice100NaoDocentes = CDbl(Me.txtIndice100NaoDocentes.Text)
        If IsNumeric(Me.txtIndice100HorasExtraordinarias.Text) Then Indice100HorasExtraordinarias = CDbl(Me.txtIndice100HorasExtraordinarias.Text)
        If IsNumeric(Me.txtAbonoParaFalhas.Text) Then AbonoFalhas = CDbl(Me.txtAbonoParaFalhas.Text)
        If IsNumeric(Me.txtAbonoFalhasIsentoIRS.Text) Then AbonoFalhasIsencaoIRS = CDbl(Me.txtAbonoFalhasIsentoIRS.Text)


        If IsNumeric(Me.txtCoef1HoraExtraordinario_Diurno_D.Text) Then Coeficiente1HorasExtraDiurnoD = CDbl(Me.txtCoef1HoraExtraordinario_Diurno_D.Text)
        If IsNumeric(Me.txtCoef2HoraExtraordinario_Diurno_D.Text) Then Coeficiente2HorasExtraDiurnoD = CDbl(Me.txtCoef2HoraExtraordinario_Diurno_D.Text)
        If IsNumeric(Me.txtCoef1HoraExtraordinario_Nocturno_D.Text) Then Coeficiente1HorasExtraNocturnoD = CDbl(Me.txtCoef1HoraExtraordinario_Nocturno_D.Text)
        If IsNumeric(Me.txtCoef2HoraExtraordinario_Nocturno_D.Text) Then Coeficiente2HorasExtraNocturnoD = CDbl(Me.txtCoef2HoraExtraordinario_Nocturno_D.Text)

        ' With no hours option selected, 0 is saved, which matches the 0 option in the combo.
        If Me.CmbTotalHorasDocente.SelectedItem IsNot Nothing Then TotalHorasDocente = CDbl(Me.CmbTotalHorasDocente.SelectedValue)

        If IsNumeric(Me.txtCoef1HoraExtraordinario_Diurno_ND.Text) Then Coeficiente1HorasExtraDiurnoND = CDbl(Me.txtCoef1HoraExtraordinario_Diurno_ND.Text)
        If IsNumeric(Me.txtCoef2HoraExtraordinario_Diurno_ND.Text) Then Coeficiente2HorasExtraDiurnoND = CDbl(Me.txtCoef2HoraExtraordinario_Diurno_ND.Text)
        If IsNumeric(Me.txtCoef1HoraExtraordinario_Nocturno_ND.Text) Then Coeficiente1HorasExtraNocturnoND = CDbl(Me.txtCoef1HoraExtraordinario_Nocturno_ND.Text)
        If IsNumeric(Me.txtCoef2HoraExtraordinario_Nocturno_ND.Text) Then Coeficiente2HorasExtraNocturnoND = CDbl(Me.txtCoef2HoraExtraordinario_Nocturno_ND.Text)

        If Me.CmbTotalHorasNaoDocente.SelectedItem IsNot Nothing Then TotalHorasNaoDocente = CDbl(Me.CmbTotalHorasNaoDocente.SelectedValue)

        ' The text is converted to Double implicitly on assignment, which the IsNumeric check
        ' above makes possible.
        If IsNumeric(Me.txtMajoracaoFamiliasMonoparentais.Text) Then MajorMonoParentais = Me.txtMajoracaoFamiliasMonoparentais.Text

        '''''''''''''''''''''''''''''
        ' Insere
        '''''''''''''''''''''''''''''
        Dados.Subsidio_Refeicao = SubsidioRefeicao
        Dados.Indice100_Docentes = Indice100Docentes
        Dados.Indice100_NDocentes = Indice100NaoDocentes
        Dados.Indice100_HorasExtras = Indice100HorasExtraordinarias
        Dados.Valor_AbonoFalhas = AbonoFalhas
        Dados.AbonoFalhas_ValorIsencaoIRS = AbonoFalhasIsencaoIRS
        Dados.CoefD_1Diurno = Coeficiente1HorasExtraDiurnoD
        Dados.CoefD_2Diurno = Coeficiente2HorasExtraDiurnoD
        Dados.CoefD_1Nocturno = Coeficiente1HorasExtraNocturnoD
        Dados.CoefD_2Nocturno = Coeficiente2HorasExtraNocturnoD
        Dados.Horario_Docente = TotalHorasDocente
        Dados.CoefND_1Diurno = Coeficiente1HorasExtraDiurnoND
        Dados.CoefND_2Diurno = Coeficiente2HorasExtraDiurnoND
        Dados.CoefND_1Nocturno = Coeficiente1HorasExtraNocturnoND
        Dados.CoefND_2Nocturno = Coeficiente2HorasExtraNocturnoND
        Dados._HorarioNaoDocente = TotalHorasNaoDocente
        Dados.Familias_Monoparentais = MajorMonoParentais

        '''''''''''''''''''''''''''''
        ' Grava
        '''''''''''''''''''''''''''''
        ServicoTabelas.GravaDadosGeraisVencimentos(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, Dados, UserHelper.LogUtilizadorIP)
        Me.Cursor = Cursors.Default
        ' The confirmation is shown once the save call returns.
        Utils.MostraMessageBox("Gravar", "Dados alterados com sucesso")

    End Sub

    ''' <summary>
    ''' A header click gives row index -1 and is ignored; for any other row the dialog edits the DTO
    ''' taken from that row's Tag.
    ''' </summary>
    Private Sub DGBonificacoesDeficiencia_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGBonificacoesDeficiencia.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim dto As DTOTabelaBonifDeficiencia = DGBonificacoesDeficiencia.Rows(e.RowIndex).Tag
        Dim j As New JEditarBonifDeficiencia With {.Detalhe = dto}
        ' The handler is attached to this dialog instance only, so the row is refreshed only when
        ' this dialog reports a save.
        AddHandler j.GravouBonificacao, AddressOf ActualizaLinhaBonificacao
        ' The dialog is filled from Detalhe before it is shown, so Detalhe must be set first.
        j.PopulateForm()
        j.ShowDialog()

    End Sub

    ''' <summary>
    ''' Refreshes the current bonus row from the database record found by the DTO's key, so the grid
    ''' shows the stored amount rather than what the dialog held.
    ''' </summary>
    Private Sub ActualizaLinhaBonificacao()
        Me.Cursor = Cursors.WaitCursor


        Dim objRow As DataGridViewRow = Me.DGBonificacoesDeficiencia.CurrentRow

        Dim dtoSel As DTOTabelaBonifDeficiencia = DirectCast(objRow.Tag, DTOTabelaBonifDeficiencia)
        Dim dalSel As New TabelaBonificacoesDeficiencium(dtoSel.PK_TabelaBonifDef)

        ' Index 1 is the amount column, as laid out in PreencheBonificacoes.
        objRow.Cells(1).Value = dalSel.Valor

        ' IMPORTANT
        dtoSel.Valor_Bonificacao = dalSel.Valor
        ' The DTO in Tag is updated as well; otherwise the next double-click would open the dialog
        ' with the old amount.
        objRow.Tag = dtoSel

        objRow.Update()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pattern as the bonus grid: header clicks are ignored and the row's Tag DTO is passed to
    ''' the dialog.
    ''' </summary>
    Private Sub DGSubsidioFamiliar_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGSubsidioFamiliar.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim dto As DTOTabelaSubsidioFamiliar = DGSubsidioFamiliar.Rows(e.RowIndex).Tag
        Dim j As New JEditarTabelaSubFamiliar With {.Detalhe = dto}
        AddHandler j.GravouSubsidioFamiliar, AddressOf ActualizaLinhaSubsidioFamiliar
        j.PopulateForm()
        j.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reloads the current allowance row by key and copies the income limits and the three age-band
    ''' amounts into both the cells and the Tag DTO.
    ''' </summary>
    Private Sub ActualizaLinhaSubsidioFamiliar()
        Me.Cursor = Cursors.WaitCursor


        Dim objRow As DataGridViewRow = Me.DGSubsidioFamiliar.CurrentRow

        Dim dtoSel As DTOTabelaSubsidioFamiliar = DirectCast(objRow.Tag, DTOTabelaSubsidioFamiliar)
        Dim dalSel As New TabelaSubsidioFamiliar(dtoSel.PK_TabelaSubFamiliar)

        ' Cells are addressed by column name, so hiding or renaming headers per year does not
        ' change which cell is written.
        objRow.Cells(dgtRendimentosDe.Name).Value = dalSel.LimiteInferior
        objRow.Cells(dgtRendimentosAte.Name).Value = dalSel.LimiteSuperior
        objRow.Cells(dgtAte12Meses.Name).Value = dalSel.Ate12Meses
        objRow.Cells(dgtEntre12e36.Name).Value = dalSel.Entre12e36Meses
        objRow.Cells(dgtMaior12Meses.Name).Value = dalSel.Maior12Meses

        ' IMPORTANT
        dtoSel.Limite_Inferior = dalSel.LimiteInferior
        dtoSel.Limite_Superior = dalSel.LimiteSuperior
        dtoSel.Ate12_Meses = dalSel.Ate12Meses
        dtoSel._Entre12e36Meses = dalSel.Entre12e36Meses
        dtoSel.Maior12_Meses = dalSel.Maior12Meses
        objRow.Tag = dtoSel

        objRow.Update()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies the user's profile: when the user's type flag is set, nothing is restricted;
    ''' otherwise the profile entry matching Grupo and NomeDescritivo decides what is shown.
    ''' </summary>
    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar Then

            'Obter configuracao especifica
            Dim configEspecifica = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)

            If Not configEspecifica.AcessoTotal Then
                ' Without full access, the save button stays visible only if the profile allows
                ' create or edit.
                Me.CmdGravar.Visible = configEspecifica.PCriar OrElse configEspecifica.PEditar

                If Not (configEspecifica.PCriar OrElse configEspecifica.PEditar) Then
                    ' Removing these handlers means double-clicks no longer open the edit dialogs,
                    ' so users without create or edit rights cannot change either table.
                    RemoveHandler DGBonificacoesDeficiencia.CellDoubleClick, AddressOf DGBonificacoesDeficiencia_CellDoubleClick
                    RemoveHandler DGSubsidioFamiliar.CellDoubleClick, AddressOf DGSubsidioFamiliar_CellDoubleClick


                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wires the unsaved-changes warning to the save button and to every control inside this one;
    ''' the warnings are switched on only at the end of PopulateForm.
    ''' </summary>
    Private Sub TabGerais_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Liga o click do botão Gravar como o Warning
        dirtyWarning.SetWarningControl(CmdGravar)
        ' Liga o resto dos controles para que, caso estejam sujos, seja comportado como um click do Gravar
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

End Class
