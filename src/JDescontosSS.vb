' Edits, in a grid, the Social Security discount lines of one salary record and hands the edited
' list back through AlterouDados. The caller sets the properties and then calls PopulateForm,
' which fills the two combos and builds the grid from DTODescSS. Each grid row keeps its DTO in
' Tag, and the total and the saved list are both read from those tags. A double-click loads a row
' into the PADados panel and btNovo opens an empty one; cmdActualizar_Click writes either one
' back. A red CmdGravar marks unsaved changes: FormClosing refuses to close while it is red, and
' CmdGravar_Click clears the red before it closes the form.
Option Explicit On

Imports InovarServices
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Forms

Public Class JDescontosSS
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised by CmdGravar_Click with the DTOs of every grid row and the displayed total rounded to
    ''' 2 decimals; it fires after the form has been closed and disposed.
    ''' </summary>
    Public Event AlterouDados(ByVal DTO As List(Of InovarServices.DALDTOs.DTOVencimentoDescontoSS), ByVal ValorDesconto As Double)

    ''' <summary>
    ''' Set only by BloqueiaDados; while True, clicks on the delete column do nothing.
    ''' </summary>
    Dim JanelaBloqueada As Boolean = False

    Dim ServicoPessoal As New PessoalService
    Dim sUtilVenc As New UtilVencimentosService
    Dim sSS As New SegurancaSocialService

    ''' <summary>
    ''' True from btNovo_Click until the next cmdActualizar_Click, which makes that call insert a
    ''' line instead of editing one; a double-click resets it to False.
    ''' </summary>
    Dim NovoRegisto As Boolean = False
    ' The line opened by the double-click, which Actualizar edits.
    Dim LinhaEditada As DataGridViewRow

    ''' <summary>
    ''' NISS, name and birth date of the last line loaded by PreencheTabela, copied into lines
    ''' created in cmdActualizar_Click.
    ''' </summary>
    Dim NISS As String = ""
    Dim NomeFunc As String = ""
    Dim DataNAsc As String = ""

#Region "Propriedades"

    <ComponentModel.Browsable(False)> _
    Public Property FKVencimento As Integer

    <ComponentModel.Browsable(False)> _
    Public Property DTODescSS() As List(Of InovarServices.DALDTOs.DTOVencimentoDescontoSS)

    <ComponentModel.Browsable(False)> _
    Public Property AnoVenc As Integer

    ''' <summary>
    ''' Values above 12 are accepted by PreencheTabela, which keeps only the digits after the first.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property MesVenc As Integer

    ''' <summary>
    ''' Employee key, used only to look up the Social Security number of the default line.
    ''' </summary>
    <ComponentModel.Browsable(False)> _
    Public Property PKPessoal As Integer


#End Region
    ''' <summary>
    ''' Fills cmbSinal with "+" and "-", each with the same text as its ID; that ID is stored in
    ''' Sinal_Dias and Sinal_Remuneracao.
    ''' </summary>
    Private Sub PreencheComboSinal()

        Dim Datatable As New DataTable

        Datatable.Columns.Add("ID", GetType(String))
        Datatable.Columns.Add("Valor", GetType(String))
        Datatable.AcceptChanges()

        Datatable.Rows.Add("+", "+")
        Datatable.Rows.Add("-", "-")
        Datatable.AcceptChanges()

        Gui.FillCombo(cmbSinal, Datatable, "Valor", "ID")

    End Sub

    ''' <summary>
    ''' The one-character ID of the chosen entry becomes Tipo_Remuneracao, and cmdActualizar_Click
    ''' checks it against the codes that do not allow days.
    ''' </summary>
    Private Sub PreencheComboNatureza()

        Dim Datatable As New DataTable

        Datatable.Columns.Add("ID", GetType(String))
        Datatable.Columns.Add("Valor", GetType(String))
        Datatable.AcceptChanges()

        Datatable.Rows.Add("A", "A - Ajudas de custo e transportes")
        Datatable.Rows.Add("B", "B - Prémios, bónus e outras prestações de carácter mensal")
        Datatable.Rows.Add("C", "C - Comissões")
        Datatable.Rows.Add("D", "D - Compensação por cessação do contrato de trabalho")
        Datatable.Rows.Add("F", "F - Subsídio de férias")
        Datatable.Rows.Add("H", "H - Honorários de prestação de serviços nas situações de acumul. c/ trabalho por conta de outrem")
        Datatable.Rows.Add("M", "M - Subsídios de carácter regular mensal")
        Datatable.Rows.Add("N", "N - Subsídio de Natal")
        Datatable.Rows.Add("O", "O - Prémios, bónus e outras prestações de carácter não mensal")
        Datatable.Rows.Add("P", "P - Remuneração base")
        Datatable.Rows.Add("R", "R - Subsídio de refeição")
        Datatable.Rows.Add("S", "S - Trabalho suplementar")
        Datatable.Rows.Add("T", "T - Subsídio nocturno")
        Datatable.Rows.Add("X", "X - Subsídios de carácter regular não mensal")
        Datatable.Rows.Add("2", "2 - Remunerações ref. férias pagas e não gozadas (Desp.129/SESS/91, de 17/12)")
        Datatable.Rows.Add("6", "6 - Diferenças de vencimentos")
        Datatable.Rows.Add("I", "I - Compensação Remuneratória do Contrato Intermitente")
        Datatable.AcceptChanges()

        Gui.FillCombo(cmbNatureza, Datatable, "Valor", "ID")

    End Sub

    ''' <summary>
    ''' Recomputes txtTotalDescontos from the DTOs tagged on the grid rows, not from DTODescSS, so
    ''' it follows the grid's edits, inserts and deletes; the sum itself comes from the service.
    ''' </summary>
    Private Sub CalculaTotalDescontos()

        'Calcular a soma de todos os descontos
        Dim Total As Double
        Dim DtoLista As New List(Of InovarServices.DALDTOs.DTOVencimentoDescontoSS)

        For Each oRow As Gizmox.WebGUI.Forms.DataGridViewRow In DGSS.Rows
            Dim Dto = DirectCast(oRow.Tag, InovarServices.DALDTOs.DTOVencimentoDescontoSS)
            DtoLista.Add(Dto)
        Next

        'calculo do total de descontos - Alterado a 04072014
        Total = sSS.GetValorTotalDescontoVencimentoFuncionario(DtoLista)

        ' Shown with 2 decimals; CmdGravar_Click parses this text again to get the value it sends.
        txtTotalDescontos.Text = Utils.FormatarTexto2CasaDecimais(Total)

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from DTODescSS, first creating one default line when the list is Nothing,
    ''' then refreshes the total.
    ''' </summary>
    Private Sub PreencheTabela()

        ' LIMPAR TABELA

        DGSS.Clear()

        If DTODescSS Is Nothing Then
            ' Não existem Registos
            Dim Referencia As String = ""
            Dim TaxaDesconto As Double = 0.0
            ' The default line's rate is read from the discount record loaded here.
            TaxaDesconto = (New InovarDal.DALPESSOAL.Desconto(21)).ValorDescontar

            ' A month above 12 keeps only its characters after the first: 13 gives "3", padded to
            ' "03", so with year 2014 the reference is "201403"; 112 gives "12".
            If MesVenc > 12 Then
                Referencia = AnoVenc & If(CInt(Strings.Mid(MesVenc, 2, Len(MesVenc))) < 10, "0", "") & Strings.Mid(MesVenc, 2, Len(MesVenc))
            Else
                ' For example, month 3 of 2014 gives "201403", the YYYYMM form that the
                ' double-click handler splits back into year and month.
                Referencia = AnoVenc & If(MesVenc < 10, "0", "") & MesVenc
            End If

            DTODescSS = New List(Of InovarServices.DALDTOs.DTOVencimentoDescontoSS)
            ' Default line, built in the same argument order used for new lines in
            ' cmdActualizar_Click: no name or birth date, zero days, sign "+", nature "P", zero
            ' pay and zero discount, at the rate read above.
            DTODescSS.Add(New InovarServices.DALDTOs.DTOVencimentoDescontoSS(0, FKVencimento, Referencia, ServicoPessoal.DaNumeroSS_CGA_ADSE(PKPessoal, 12), "", "", 0.0, "+", "P", 0.0, "+", TaxaDesconto, 0.0))
        End If

        For Each oItem As InovarServices.DALDTOs.DTOVencimentoDescontoSS In DTODescSS
            ' Cells follow the grid's column order; the rate gets a " %" suffix only for display,
            ' and "X" is the text of the delete column.
            DGSS.Rows.Add(oItem.Taxa_Aplicada & " %", oItem.Numero_SS, oItem.AnoMes_Referencia, oItem.Tipo_Remuneracao, oItem.Sinal_Dias, oItem.Numero_Dias, oItem.Valor_Abono, oItem.Valor_Desconto, "X")

            ' Overwritten on each pass, so the last line's values remain for new lines.
            NISS = oItem.Numero_SS
            NomeFunc = oItem.Nome_Pessoa
            DataNAsc = oItem.Data_Nascimento

            ' Propriedades da Coluna Apagar
            Dim Linha = DGSS.LastRow()
            ' The tooltip marks the "X" cell that DGSS_CellClick treats as delete.
            Linha.Cells("dgtApagar").ToolTipText = "Apagar Registo"

            ' Prepara a tag de cada Linha com os DTO'S
            Linha.Tag = oItem

        Next

        ' Calcula Total Descontos
        CalculaTotalDescontos()

    End Sub

    ''' <summary>
    ''' Must be called after the properties are set, because building the grid reads DTODescSS, the
    ''' year, the month and the keys.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        ' Each entry field accepts signed decimals.
        txtTaxa.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDias.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDesconto.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRemuneracao.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDesconto.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' Combos
        PreencheComboNatureza()
        PreencheComboSinal()

        ' Carrega Tabela
        PreencheTabela()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Makes the form read-only: the editing fields are disabled, the update and save buttons are
    ''' hidden, and deletion is blocked through JanelaBloqueada.
    ''' </summary>
    Public Sub BloqueiaDados()

        JanelaBloqueada = True

        cmbNatureza.Enabled = False
        cmbSinal.Enabled = False
        txtDias.Enabled = False
        txtRemuneracao.Enabled = False
        txtDesconto.Enabled = False
        cmdActualizar.Visible = False
        CmdGravar.Visible = False

    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim ValorDesconto As Double = 0


        ' A total that is not numeric is sent as 0.
        If IsNumeric(txtTotalDescontos.Text) Then
            ValorDesconto = CDbl(txtTotalDescontos.Text)
        End If

        'Enviar uma lista de todos os DTOS doa registos da DGRID
        Dim TodosDtos As New List(Of InovarServices.DALDTOs.DTOVencimentoDescontoSS)

        For Each oRow As Gizmox.WebGUI.Forms.DataGridViewRow In DGSS.Rows
            Dim Dto = DirectCast(oRow.Tag, InovarServices.DALDTOs.DTOVencimentoDescontoSS)
            TodosDtos.Add(Dto)
        Next

        ' Must come before Close, because FormClosing cancels the close while the button is red.
        PintaBotaoValidar(False)
        Me.Close()
        Me.Dispose()
        'Enviar o valor total de descontos - Alterado em 04072014
        RaiseEvent AlterouDados(TodosDtos, InovarServices.GLOBAL_.UtilService.Arredonda(ValorDesconto, 2))

    End Sub

    Private Sub DGSS_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGSS.CellClick

        ' RowIndex -1 is the header row; clicks there, or with no current row, are ignored.
        If e.RowIndex = -1 OrElse CType(sender, DataGridView).CurrentRow Is Nothing Then Exit Sub

        If DGSS.Columns(e.ColumnIndex).Name = dgtApagar.Name AndAlso Not JanelaBloqueada Then

            ' Any open edit panel is hidden, so its edits are dropped without being applied.
            PADados.Visible = False

            Dim ProgressoApagar As New MyYesOrNoMessageBox
            ProgressoApagar.TituloMensagem = "Apagar"
            ProgressoApagar.ConteudoMensagem = "Remover o Registo seleccionado?"
            ' ApagaRegisto runs only on "Yes" and removes whatever row is current at that moment.
            AddHandler ProgressoApagar.BotaoSimClicked, AddressOf ApagaRegisto
            ProgressoApagar.ShowDialog()

        End If

    End Sub

    Private Sub DGSS_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGSS.CellDoubleClick

        PADados.Visible = False

        ' Reset before the index check, so even a double-click on the header turns a pending
        ' insert back into an edit.
        NovoRegisto = False

        If e.RowIndex = -1 OrElse CType(sender, DataGridView).CurrentRow Is Nothing Then Exit Sub

        ' só se foi diferente ao clicar na celula dgtApagar
        If DGSS.Columns(e.ColumnIndex).Name <> dgtApagar.Name Then

            Cursor = Cursors.WaitCursor

            Dim linha As DataGridViewRow = DGSS.Rows(e.RowIndex)
            ' Kept so that cmdActualizar_Click updates this row even if the current row changes in
            ' the meantime.
            LinhaEditada = linha

            Dim TD As InovarServices.DALDTOs.DTOVencimentoDescontoSS = CType(linha.Tag, InovarServices.DALDTOs.DTOVencimentoDescontoSS)

            'EDITA O ITEM SELECCIONADO
            txtTaxa.Text = TD.Taxa_Aplicada
            ' The reference is YYYYMM: "201403" splits into "2014" and "03".
            txtAnoReferencia.Text = Strings.Mid(TD.AnoMes_Referencia, 1, 4)
            txtMesReferencia.Text = Strings.Mid(TD.AnoMes_Referencia, 5, 2)

            cmbNatureza.SelectedValue = TD.Tipo_Remuneracao
            cmbSinal.SelectedValue = TD.Sinal_Dias
            txtDias.Text = TD.Numero_Dias

            txtRemuneracao.Text = TD.Valor_Abono

            txtDesconto.Text = TD.Valor_Desconto

            PADados.Visible = True
            ' Saving stays hidden until cmdActualizar_Click applies the panel.
            CmdGravar.Visible = False

            Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Validates the panel, then either writes it into the edited row's DTO and cells or appends a
    ''' new DTO and rebuilds the grid; both paths mark unsaved changes with a red save button.
    ''' </summary>
    Private Sub cmdActualizar_Click(sender As Object, e As EventArgs) Handles cmdActualizar.Click

        Dim Dias As Double = 0.0
        Dim Remuneracao As Double = 0.0
        Dim Desconto As Double = 0.0

        ' Valida Ano_Mês de Referência
        If Strings.Len(Strings.Trim(txtAnoReferencia.Text)) <> 4 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano de Referência inválido")
            txtAnoReferencia.Focus()
            Exit Sub
        End If

        If Strings.Len(Strings.Trim(txtMesReferencia.Text)) <> 2 Then
            Utils.MostraMessageBox("Validação de Campos", "Mês de Referência inválido")
            txtMesReferencia.Focus()
            Exit Sub
        End If

        If IsNumeric(txtMesReferencia.Text) = False Then
            Utils.MostraMessageBox("Validação de Campos", "Mês de Referência inválido, formato MM")
            txtMesReferencia.Focus()
            Exit Sub
        End If

        ' By this point the month is 2 numeric characters, so this check rejects 13 to 99.
        If CInt(txtMesReferencia.Text) > 12 Then
            Utils.MostraMessageBox("Validação de Campos", "Mês de Referência inválido, formato MM")
            txtMesReferencia.Focus()
            Exit Sub
        End If

        If cmbNatureza.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Natureza do Desconto")
            cmbNatureza.Focus()
            Exit Sub
        End If


        ' Valida Natureza
        Select Case CStr(cmbNatureza.SelectedValue)
            Case "A", "B", "C", "D", "F", "H", "M", "N", "O", "R", "S", "T", "X", "6"

                If Trim(txtDias.Text) <> "" Then
                    If IsNumeric(txtDias.Text) AndAlso CDbl(txtDias.Text) > 0 Then
                        Utils.MostraMessageBox("Validação de Campos", "Para este código de Natureza o número de Dias tem que ser '0'.")
                        txtDias.Focus()
                        Exit Sub
                    End If
                End If

        End Select


        ' Valida Sinal_Dias
        If cmbSinal.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Sinal")
            cmbSinal.Focus()
            Exit Sub
        End If


        Cursor = Cursors.WaitCursor

        ' Fields that are not numeric are taken as 0.
        If IsNumeric(txtDias.Text) Then
            Dias = CDbl(txtDias.Text)
        End If

        If IsNumeric(txtRemuneracao.Text) Then
            Remuneracao = CDbl(txtRemuneracao.Text)
        End If

        If IsNumeric(txtDesconto.Text) Then
            Desconto = CDbl(txtDesconto.Text)
        End If

        Dim Referencia As String = txtAnoReferencia.Text & txtMesReferencia.Text


        ' USA UM REGISTO PARA ACTUALIZAR
        If NovoRegisto = False Then

            Dim CurrentRow As DataGridViewRow = LinhaEditada
            Dim Dto As InovarServices.DALDTOs.DTOVencimentoDescontoSS = CType(CurrentRow.Tag, InovarServices.DALDTOs.DTOVencimentoDescontoSS)
            Dto.AnoMes_Referencia = Referencia
            ' Natureza
            Dto.Tipo_Remuneracao = cmbNatureza.SelectedValue
            Dto.Sinal_Dias = cmbSinal.SelectedValue
            Dto.Sinal_Remuneracao = cmbSinal.SelectedValue
            Dto.Numero_Dias = Dias
            Dto.Valor_Abono = Remuneracao
            Dto.Valor_Desconto = Desconto

            CurrentRow.Tag = Dto

            ' Passa dados para a GRID

            CurrentRow.Cells(dgtMesReferencia.Name).Value = Referencia
            ' Cells are set to match the DTO, so the grid shows the change without a rebuild.
            CurrentRow.Cells(dgtNatureza.Name).Value = cmbNatureza.SelectedValue
            CurrentRow.Cells(dgtSinal.Name).Value = cmbSinal.SelectedValue
            CurrentRow.Cells(dgtDias.Name).Value = Dias
            CurrentRow.Cells(dgtRemuneracao.Name).Value = Remuneracao
            CurrentRow.Cells(dgtDesconto.Name).Value = Desconto

            DGSS.Update()

        Else
            ' INSERE NO DS UM NOVO REGISTO
            Dim Obj As New InovarServices.DALDTOs.DTOVencimentoDescontoSS(0, FKVencimento, Referencia, NISS, NomeFunc, DataNAsc, Dias, cmbSinal.SelectedValue, cmbNatureza.SelectedValue, Remuneracao, cmbSinal.SelectedValue, CDbl(txtTaxa.Text), Desconto)
            DTODescSS.Add(Obj)
            ' Rebuilding tags every row again from DTODescSS, which already holds the new line.
            PreencheTabela()
        End If

        ' Calcular a soma de todos os descontos
        CalculaTotalDescontos()

        ' Mostra o Botão para guardar depois das alterações
        CmdGravar.Visible = True

        PADados.Visible = False

        ' Red marks unsaved changes until CmdGravar_Click.
        PintaBotaoValidar(True)

        ' The rate field stays locked until the next btNovo_Click.
        txtTaxa.ReadOnly = True
        txtTaxa.Enabled = False


        NovoRegisto = False

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The colour also serves as the unsaved-changes flag that FormClosing reads: red means changes
    ''' are pending, and white with blue text means they were saved.
    ''' </summary>
    Private Sub PintaBotaoValidar(Vermelho As Boolean)

        If Vermelho Then
            CmdGravar.BackColor = Drawing.Color.Red
            CmdGravar.ForeColor = Drawing.Color.White

        Else
            CmdGravar.BackColor = Drawing.Color.White
            CmdGravar.ForeColor = Drawing.Color.FromArgb(36, 152, 181)

        End If

    End Sub

    Private Sub ApagaRegisto()

        ' Removes the row's line from DTODescSS too, so a grid rebuilt from it keeps the line out.
        ' The total and the saved list come from the grid rows.
        DTODescSS.Remove(DirectCast(DGSS.CurrentRow.Tag, InovarServices.DALDTOs.DTOVencimentoDescontoSS))
        Me.DGSS.Rows.Remove(DGSS.CurrentRow)
        Me.DGSS.Update()

        ' A deletion also counts as an unsaved change.
        PintaBotaoValidar(True)

        ' Calcular a soma de todos os descontos
        CalculaTotalDescontos()

        CmdGravar.Visible = True

    End Sub

    ''' <summary>
    ''' Pressing Enter in the pay field fills the discount with rate times pay, rounded to 2
    ''' decimals.
    ''' </summary>
    Private Sub txtRemuneracao_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao.EnterKeyDown


        Dim taxa As Double = 0.0
        Dim RemuneracaoCalc As Double = 0.0

        If IsNumeric(txtTaxa.Text) Then
            ' The rate is converted from percent, keeping its decimals. For example, 11 becomes
            ' 0.11, and a pay of 1500 gives 165.
            taxa = CDbl(txtTaxa.Text) / 100
        End If

        ' A rate or pay that is not numeric counts as 0, which gives a discount of 0.
        If IsNumeric(txtRemuneracao.Text) Then
            RemuneracaoCalc = CDbl(txtRemuneracao.Text)
        End If

        txtDesconto.Text = InovarServices.GLOBAL_.UtilService.Arredonda(taxa * RemuneracaoCalc, 2)

    End Sub

    ''' <summary>
    ''' Opens the panel for a new line; cmdActualizar_Click sees NovoRegisto and inserts the line
    ''' instead of editing one.
    ''' </summary>
    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click

        PADados.Visible = False

        NovoRegisto = True

        Cursor = Cursors.WaitCursor

        txtTaxa.ReadOnly = False
        txtTaxa.Enabled = True

        ' The default rate comes from the service and, unlike on edits, can be changed before the
        ' line is inserted.
        txtTaxa.Text = sUtilVenc.DaTaxaDescontoDoDesconto(21)

        txtAnoReferencia.Text = AnoVenc
        ' Month 3 becomes "03", which matches the two-character check in cmdActualizar_Click.
        txtMesReferencia.Text = If(MesVenc < 10, "0", "") & MesVenc

        cmbNatureza.SelectedValue = 0
        cmbSinal.SelectedValue = "+"
        txtDias.Text = "0"
        txtRemuneracao.Text = "0"

        txtDesconto.Text = "0"

        PADados.Visible = True
        CmdGravar.Visible = False

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Cancels any close, including one from the window's own close control, while the save button
    ''' is red.
    ''' </summary>
    Private Sub JDescontosSS_FormClosing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' TESTAR SE EXISTEM ALTERAÇÕES POR GRAVAR

        If CmdGravar.BackColor = Drawing.Color.Red Then
            Utils.MostraMessageBox("Validações", "Não gravou os Dados")
            e.Cancel = True
        End If

    End Sub


End Class
