' Drives a screen that builds, checks and exports the monthly ADSE file for a school from the
' in-memory header and line list held in FichADSE. Choosing a year refills the months, and
' choosing a month clears the screen and loads that month's file, which is then shown in the grid
' with per-funding-source totals and a comparison against the payroll deductions. Each grid row
' keeps its DTOLinhaFicheiroADSE in Tag, so the delete, edit and selection handlers all work on
' the same objects held in FichADSE.FicheiroADSE_Valores. Every added, edited or deleted line also
' writes an automatic "ADSE" monthly note. Generating the file first saves the header, then runs
' the line checks, and only opens the export dialog when no errors are found.
Imports System.Data.SqlClient
Imports System.Drawing
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Forms.Layout
Imports InovarDiretorApi.PerfisDirector
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Geral
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports Pessoal.Mensagens
Imports Pessoal.RelatoriosPessoal
Imports Pessoal.Utils


Partial Public Class MenuADSE
    Inherits UserControlBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Signature for notifying listeners of the selected staff member; the handler receives the
    ''' FK_Pessoal of the clicked line (see the grid CellClick handler).
    ''' </summary>
    Public Delegate Sub PessoalSelecionadoChangedEventHandler(ByVal IDFuncionario As Integer)

    ''' <summary>
    ''' Runs only from the Yes button of the confirmation box opened by the delete button, so a
    ''' current row is expected to exist.
    ''' </summary>
    Private Sub ApagaRegisto()
        Me.Cursor = Cursors.WaitCursor
        ' Reads the line from the row Tag before the row is removed, because the values are still
        ' needed for the note and for the list removal.
        Dim dto As DTOLinhaFicheiroADSE = DGListaFicheirosADSE.CurrentRow.Tag
        Dim Utilizador = Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context))
        ServicoADSE.ApagaLinhaFicheiroADSE(dto.PK_LinhaFicheiroADSE, Utilizador)
        Dim Descritivo = String.Format("Linha apagada, ano/mês: {0}, tipo: {1}, remuneração: {2}", dto.AnoMes_Reporte, dto.Tipo_Movimento, dto.Remuneracao_Final.ToString("0.00"))
        ' The note amount is the negated Desconto_Final, so a deleted line with a discount of
        ' 12.50 is recorded as -12.50, the reverse of the positive amount written when a line is
        ' added or edited.
        Dim DTONota = New DTONotasMensais(0, dto.FK_Pessoal, dto.Nome_Beneficiario, dto.Numero_Processo.ToString, "ADSE", Descritivo, -dto.Desconto_Final, cmbMes.SelectedValue, Nothing, DTONotasMensais.Tipo.Automatica, True)
        Dim serv = New NotasMensaisService
        serv.SaveNotaMensal(UserHelper.IDDaEscola, cmbAno.SelectedValue, DTONota, Utilizador)
        ' Removes the line from both the in-memory list and the grid so that later totals and
        ' validation no longer include it.
        FichADSE.FicheiroADSE_Valores.Remove(dto)
        DGListaFicheirosADSE.Rows.Remove(DGListaFicheirosADSE.CurrentRow)
        PreencheGridFicheiro()
        PreencheDiferencaFolhasDescontos()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btGerarFicheiro_Click(sender As System.Object, e As System.EventArgs) Handles btGerarFicheiro.Click
        ' The header object and both period combos are required, because the header fields and the
        ' export dialog all depend on them.
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or FichADSE Is Nothing Then
            MostraMessageBox("Ficheiro ADSE", "Não é possível gerar o Ficheiro.")
            Exit Sub
        End If
        ' Collects every missing-field message into one text, joined by new lines, so the user
        ' sees all problems at once instead of one per click.
        Dim ErroRetorno As String = ""
        If Trim(txtCodigoServico.Text) = "" Then
            ErroRetorno = "Não indicou o Código do Serviço"
        End If
        If Trim(txtNIPC.Text) = "" Then
            ErroRetorno = ErroRetorno & vbNewLine & "Não indicou o NIPC"
        End If
        If Trim(txtNome.Text) = "" Then
            ErroRetorno = ErroRetorno & vbNewLine & "Não indicou o Nome da Entidade"
        End If
        ' At least one of the DUC reference or the OE retention must be given; when the OE
        ' retention is filled, it must also be at least 6 characters long.
        If Trim(txtReferenciaDUC.Text) = "" And Trim(txtRetencaoOE.Text) = "" Then
            ErroRetorno = ErroRetorno & vbNewLine & "Não indicou a Referência DUC ou Retenção OE"
        End If
        If Trim(txtRetencaoOE.Text) <> "" Then
            If Len(txtRetencaoOE.Text) < 6 Then
                ErroRetorno = ErroRetorno & vbNewLine & "Retenção OE inválida"
            End If
        End If
        If Trim(txtNumFicheiro.Text) = "" Then
            ErroRetorno = ErroRetorno & vbNewLine & "Não indicou o Número Sequencial do Ficheiro"
        End If

        ' Trim drops the leading new line left when the first check passed but later ones failed.
        If Trim(ErroRetorno) <> "" Then
            MostraMessageBox("Validação de Dados", ErroRetorno)
            Exit Sub
        End If

        If Not UtilService.ValidaNIF(txtNIPC.Text) Then
            MostraMessageBox("Validação de Dados", "NIPC inválido")
            txtNIPC.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The service code and NIPC go through the fill helper with lengths 6 and 9 and the fill
        ' character "0" before they are stored on the header.
        FichADSE.Codigo_Servico = UtilService.ColocaValoresParaPreencheString_Esquerda(txtCodigoServico.Text, 6, "0")
        FichADSE.NIPC_Escola = UtilService.ColocaValoresParaPreencheString_Esquerda(txtNIPC.Text, 9, "0")
        FichADSE.Nome_Escola = txtNome.Text
        FichADSE.Referencia_DUC = txtReferenciaDUC.Text
        FichADSE.Retencao_OE = txtRetencaoOE.Text
        FichADSE.Numero_Ficheiro = txtNumFicheiro.Text
        ' The header is saved here, before the lines are validated, so the entered header values
        ' stay stored even when the error report stops generation.
        ServicoADSE.GravaRegistoFicheiroADSE(FichADSE.PK_FicheriroADSE, UserHelper.IDDaEscola, FichADSE.Ano_Ficheiro, FichADSE.Mes_Ficheiro, FichADSE.Codigo_Servico, FichADSE.NIPC_Escola, FichADSE.Nome_Escola, FichADSE.Referencia_DUC, FichADSE.Retencao_OE, FichADSE.Numero_Ficheiro, UserHelper.LogUtilizadorIP)

        ' When validation fails, the error PDF has already been sent and the cursor reset inside
        ' ValidaDadosFicheiro, so nothing more happens here.
        If ValidaDadosFicheiro() Then
            Dim JFich_ = New JFicheiroADSE
            JFich_.AnoVencimento = cmbAno.GetItemText(cmbAno.SelectedItem)
            JFich_.MesVencimento = cmbMes.SelectedValue
            JFich_.NomeMesVencimento = cmbMes.GetItemText(cmbMes.SelectedItem)
            JFich_.FicheiroADSE = FichADSE
            JFich_.PopulateForm()
            JFich_.ShowDialog()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Builds a table of problems found in the file lines; any row in it prints the error report
    ''' and returns False, and an empty line list gives True.
    ''' </summary>
    Private Function ValidaDadosFicheiro() As Boolean
        Dim DT As New DataTable
        DT.Columns.Add("Tipo", GetType(String)) '0
        DT.Columns.Add("Processo", GetType(Integer)) '1
        DT.Columns.Add("Nome", GetType(String)) '2
        DT.Columns.Add("Observacoes", GetType(String)) '3
        DT.AcceptChanges()

        ' Holds the staff ids already reported in the current check, so a person with several
        ' lines appears only once per missing or invalid field; it is cleared between the first
        ' three checks.
        Dim ListaPEssoalUSados = New List(Of Integer)

        'Pessoal Sem Número da ADSE (NUB)
        For Each DTO In FichADSE.FicheiroADSE_Valores
            ' An empty NUB counts as missing.
            If DTO.NUB_Beneficiario = "" And Not ListaPEssoalUSados.Contains(DTO.FK_Pessoal) Then
                DT.Rows.Add("FUNCIONÁRIOS/DOCENTES SEM NÚMERO DA ADSE (NUB)", DTO.Numero_Processo, DTO.Nome_Beneficiario, "")
                ListaPEssoalUSados.Add(DTO.FK_Pessoal)
            End If
        Next

        ListaPEssoalUSados.Clear()
        'Pessoal Com Número da ADSE (NUB) Inválidos
        For Each DTO In FichADSE.FicheiroADSE_Valores
            ' A NUB longer than 9 characters is reported as invalid; shorter values are not
            ' checked here.
            If Len(DTO.NUB_Beneficiario) > 9 And Not ListaPEssoalUSados.Contains(DTO.FK_Pessoal) Then
                DT.Rows.Add("FUNCIONÁRIOS/DOCENTES COM NÚMERO DA ADSE (NUB) INVÁLIDO", DTO.Numero_Processo, DTO.Nome_Beneficiario, "")
                ListaPEssoalUSados.Add(DTO.FK_Pessoal)
            End If
        Next

        ListaPEssoalUSados.Clear()
        'Pessoal Sem NIF
        For Each DTO In FichADSE.FicheiroADSE_Valores
            ' A NIF of 0 is treated as missing.
            If DTO.NIF_Beneficiario = 0 And Not ListaPEssoalUSados.Contains(DTO.FK_Pessoal) Then
                DT.Rows.Add("FUNCIONÁRIOS/DOCENTES SEM NIF", DTO.Numero_Processo, DTO.Nome_Beneficiario, "")
                ListaPEssoalUSados.Add(DTO.FK_Pessoal)
            End If
        Next

        'Pessoal Com Número da ADSE (NUB) Duplicados
        For Each DTO In FichADSE.FicheiroADSE_Valores
            For Each DTO2 In FichADSE.FicheiroADSE_Valores
                If DTO.PK_LinhaFicheiroADSE <> DTO2.PK_LinhaFicheiroADSE And
                    DTO.AnoMes_Reporte = DTO2.AnoMes_Reporte And
                    DTO.NUB_Beneficiario = DTO2.NUB_Beneficiario And
                    DTO.Tipo_Movimento = DTO2.Tipo_Movimento Then
                    DT.Rows.Add("FUNCIONÁRIOS/DOCENTES COM NÚMERO DA ADSE (NUB) DUPLICADOS", DTO.Numero_Processo, DTO.Nome_Beneficiario, "")
                    ListaPEssoalUSados.Add(DTO.FK_Pessoal)
                End If
            Next
        Next

        ' Same pairwise comparison as above, but on the NIF.
        For Each DTO In FichADSE.FicheiroADSE_Valores
            For Each DTO2 In FichADSE.FicheiroADSE_Valores
                If DTO.PK_LinhaFicheiroADSE <> DTO2.PK_LinhaFicheiroADSE And
                    DTO.AnoMes_Reporte = DTO2.AnoMes_Reporte And
                    DTO.NIF_Beneficiario = DTO2.NIF_Beneficiario And
                    DTO.Tipo_Movimento = DTO2.Tipo_Movimento Then
                    DT.Rows.Add("FUNCIONÁRIOS/DOCENTES COM NIF DUPLICADOS", DTO.Numero_Processo, DTO.Nome_Beneficiario, "")
                    ListaPEssoalUSados.Add(DTO.FK_Pessoal)
                End If
            Next
        Next

        For Each dto In FichADSE.FicheiroADSE_Valores
            ' A line is reported when any one of its final remuneration, discount or contribution
            ' is below zero.
            If dto.Remuneracao_Final < 0 OrElse dto.Desconto_Final < 0 OrElse dto.Contribuicao_Final < 0 Then
                DT.Rows.Add("VALORES NEGATIVOS", dto.Numero_Processo, dto.Nome_Beneficiario, "")
                ListaPEssoalUSados.Add(dto.FK_Pessoal)
            End If
        Next

        If DT.Rows.Count <> 0 Then
            ImprimeRelatorioErros(DT)
            Cursor = Cursors.Default
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Fills the error report from the table, sets the period and school header formulas, and sends
    ''' it to the browser as a PDF download.
    ''' </summary>
    Private Sub ImprimeRelatorioErros(ByVal DT As DataTable)
        Using rpt = New PE071_Relatorio_ErrosFicheiroADSE
            rpt.Database.Tables(0).SetDataSource(DT)

            ' Formula field text is wrapped in single quotes so the report treats each value as a
            ' string literal.
            rpt.DataDefinition.FormulaFields("AnoCivil").Text = "'" & (cmbAno.GetItemText(cmbAno.SelectedItem)) & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & (cmbMes.GetItemText(cmbMes.SelectedItem)) & "'"

            rpt.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'PE071'"

            rpt.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            SendFile(rpt.ExportToStream(CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(DownloadContentType.PDF)), "ErrosFicheiroADSE.pdf", DownloadContentType.PDF)
        End Using
    End Sub

    ''' <summary>
    ''' The Tag holds the last funding source applied, so repeated events with the same value, or
    ''' events raised while Inicio is set, do not rebuild the grid; the name filter currently
    ''' selected is kept.
    ''' </summary>
    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        If Not Inicio AndAlso cmbFF.SelectedItem IsNot Nothing AndAlso CInt(cmbFF.Tag) <> CInt(cmbFF.SelectedValue) Then
            cmbFF.Tag = cmbFF.SelectedValue
            Dim IdNome As Integer = 0
            If cmbNome.SelectedItem IsNot Nothing Then
                IdNome = cmbNome.SelectedValue
            End If
            ' A value of 0 for either id means that filter is not applied.
            PreencheGridFicheiro(IdNome, cmbFF.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the funding-source handler: applies the new name filter while keeping the current
    ''' funding-source filter, and uses Tag to skip unchanged values.
    ''' </summary>
    Private Sub cmbNome_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNome.SelectedValueChanged
        If Not Inicio AndAlso cmbNome.SelectedItem IsNot Nothing AndAlso CInt(cmbNome.Tag) <> CInt(cmbNome.SelectedValue) Then
            cmbNome.Tag = cmbNome.SelectedValue
            Dim IdFF As Integer = 0
            If cmbFF.SelectedItem IsNot Nothing Then
                IdFF = cmbFF.SelectedValue
            End If
            PreencheGridFicheiro(cmbNome.SelectedValue, IdFF)
        End If
    End Sub

    ''' <summary>
    ''' Toggles between showing only flagged rows ("E", filter) and showing all rows ("T"); the
    ''' button text is the state flag.
    ''' </summary>
    Private Sub btErros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btErros.Click
        Cursor = Cursors.WaitCursor
        If btErros.Text = "E" Then 'Erros
            Dim RowsToDelete As List(Of DataGridViewRow) = New List(Of DataGridViewRow)
            For Each row As DataGridViewRow In DGListaFicheirosADSE.Rows
                ' A row is kept when at least one of its remuneration, discount or contribution
                ' cells has a red fore colour; rows with no red cell are removed.
                If row.Cells(dgtRemuneracao_.Name).Style.ForeColor <> Color.Red And row.Cells(dgtDesconto.Name).Style.ForeColor <> Color.Red And row.Cells(dgtContribuicao.Name).Style.ForeColor <> Color.Red Then
                    RowsToDelete.Add(row)
                End If
            Next

            ' Rows are first collected and then removed in a separate pass, so the Rows collection
            ' is not changed while the first loop is walking through it.
            For index As Integer = 0 To RowsToDelete.Count - 1
                DGListaFicheirosADSE.Rows.Remove(RowsToDelete.Item(index))
            Next
            DGListaFicheirosADSE.Update()
            ToolTip1.SetToolTip(btErros, "Anular Filtro de Erros")
            btErros.Text = "T" 'Tudo
            btErros.ForeColor = Color.FromArgb(36, 152, 181)
        Else 'Tudo
            ' Clearing the filter rebuilds the grid from the line list.
            PreencheGridFicheiro()
            ToolTip1.SetToolTip(btErros, "Filtrar Erros")
            btErros.Text = "E" 'Erros
            btErros.ForeColor = Color.Red
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A double click on a total only reacts when the total is red, meaning some line's parts do
    ''' not add up to its final value; it toggles the error filter, so a second double click turns
    ''' the filter off again.
    ''' </summary>
    Private Sub txtTotalRemuneracao_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalRemuneracao.DoubleClick
        If txtTotalRemuneracao.ForeColor = Color.Red Then
            btErros.PerformClick()
        End If
    End Sub
    Private Sub txtTotalDesconto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDesconto.DoubleClick
        If txtTotalDesconto.ForeColor = Color.Red Then
            btErros.PerformClick()
        End If
    End Sub
    Private Sub txtTotalContribuicao_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalContribuicao.DoubleClick
        If txtTotalContribuicao.ForeColor = Color.Red Then
            btErros.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Resets the grid, the header fields, all totals and the difference to their empty state
    ''' before another period is loaded.
    ''' </summary>
    Private Sub LimpaRegistos()
        DGListaFicheirosADSE.Clear()

        lbLog.Text = ""
        txtCodigoServico.Text = ""
        txtNIPC.Text = ""
        txtNome.Text = ""
        txtReferenciaDUC.Text = ""
        txtRetencaoOE.Text = ""
        txtNumFicheiro.Text = ""

        txtTotalRemun111.Text = "0,00"
        txtTotalRemun123.Text = "0,00"
        txtTotalRemun242.Text = "0,00"
        txtTotalRemuneracao.Text = "0,00"

        txtTotalDesconto111.Text = "0,00"
        txtTotalDesconto123.Text = "0,00"
        txtTotalDesconto242.Text = "0,00"
        txtTotalDesconto.Text = "0,00"

        txtTotalContribuicao111.Text = "0,00"
        txtTotalContribuicao123.Text = "0,00"
        txtTotalContribuicao242.Text = "0,00"
        txtTotalContribuicao.Text = "0,00"

        txtDescontosFolhas111.Text = "0,00"
        txtDescontosFolhas123.Text = "0,00"
        txtDescontoFolhas242.Text = "0,00"
        txtTotalDescontosFolhas.Text = "0,00"

        txtDiferenca.Text = "0,00"
        txtDiferenca.BorderColor = Color.DarkGray
    End Sub

    ''' <summary>
    ''' Program-level users get a configuration built with its fixed values; all other users get the
    ''' access profile whose parent menu and submenu match this screen's Grupo and NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar = True Then
            confp = New DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        End If

    End Sub

    ''' <summary>
    ''' Opens the monthly notes list filtered to the "ADSE" source and to every state.
    ''' </summary>
    Private Sub btNotasMensais_Click(sender As Object, e As EventArgs) Handles btNotasMensais.Click
        Dim JListar = New JListarNotasMensais
        Dim Fd = New DTONotasMensais.FiltroDados("ADSE", Nothing, Nothing)
        Fd.Estado = DTONotasMensais.FiltroDados.EstadoAtual.Todos

        JListar.PopulateForm(Fd)
        JListar.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the per-funding-source totals (111, 123, 242) and the final totals, all rounded to 2
    ''' decimals, then refreshes the comparison with the payroll deductions.
    ''' </summary>
    Private Sub CalculaTotalRemunDescontoEntidade()
        Dim L = FichADSE.FicheiroADSE_Valores
        ' Local helper that rounds a value to 2 decimals and writes it, formatted, into the given
        ' control.
        Dim T = Sub(txt As Control, v As Double) txt.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(v, 2))
        T(txtTotalRemun111, L.Sum(Function(x) x.Remun111_Valor)) : T(txtTotalRemun123, L.Sum(Function(x) x.Remun123_Valor)) : T(txtTotalRemun242, L.Sum(Function(x) x.Remun242_Valor))
        T(txtTotalDesconto111, L.Sum(Function(x) x.Desconto111_Valor)) : T(txtTotalDesconto123, L.Sum(Function(x) x.Desconto123_Valor)) : T(txtTotalDesconto242, L.Sum(Function(x) x.Desconto242_Valor))
        T(txtTotalContribuicao111, L.Sum(Function(x) x.Contrib111_Valor)) : T(txtTotalContribuicao123, L.Sum(Function(x) x.Contrib123_Valor)) : T(txtTotalContribuicao242, L.Sum(Function(x) x.Contrib242_Valor))
        T(txtTotalRemuneracao, L.Sum(Function(x) x.Remuneracao_Final)) : T(txtTotalDesconto, L.Sum(Function(x) x.Desconto_Final)) : T(txtTotalContribuicao, L.Sum(Function(x) x.Contribuicao_Final))
        ' A total turns red when any line's three parts, rounded, differ from its final value; for
        ' example, parts 100.00 + 20.00 + 0.00 = 120.00 against a final of 119.99 marks the
        ' remuneration total red.
        txtTotalRemuneracao.ForeColor = If(L.Any(Function(x) UtilService.Arredonda(x.Remun111_Valor + x.Remun123_Valor + x.Remun242_Valor, 2) <> x.Remuneracao_Final), Color.Red, Color.DimGray)
        txtTotalDesconto.ForeColor = If(L.Any(Function(x) UtilService.Arredonda(x.Desconto111_Valor + x.Desconto123_Valor + x.Desconto242_Valor, 2) <> x.Desconto_Final), Color.Red, Color.DimGray)
        txtTotalContribuicao.ForeColor = If(L.Any(Function(x) UtilService.Arredonda(x.Contrib111_Valor + x.Contrib123_Valor + x.Contrib242_Valor, 2) <> x.Contribuicao_Final), Color.Red, Color.DimGray)
        PreencheDiferencaFolhasDescontos()
    End Sub

    ''' <summary>
    ''' Compares the file's total discount with the ADSE deductions on the payroll sheets for the
    ''' three funding sources of the selected period; it does nothing until both a year and a month
    ''' are selected.
    ''' </summary>
    Private Sub PreencheDiferencaFolhasDescontos()
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim Ano As Integer = cmbAno.SelectedValue, Mes As Integer = cmbMes.SelectedValue
        Dim f111 = ServicoADSE.DaValorTotalDescontosADSE(UserHelper.IDDaEscola, Ano, Mes, FFService.GetFF_111(Ano, ""))
        Dim f123 = ServicoADSE.DaValorTotalDescontosADSE(UserHelper.IDDaEscola, Ano, Mes, FFService.GetFF_123(Ano, Mes, ""))
        Dim f242 = ServicoADSE.DaValorTotalDescontosADSE(UserHelper.IDDaEscola, Ano, Mes, UtilVencimentosService.GetFF242(Ano))
        txtDescontosFolhas111.Text = Utils.FormatarTexto2CasaDecimais(f111)
        txtDescontosFolhas123.Text = Utils.FormatarTexto2CasaDecimais(f123)
        txtDescontoFolhas242.Text = Utils.FormatarTexto2CasaDecimais(f242)
        txtTotalDescontosFolhas.Text = Utils.FormatarTexto2CasaDecimais(UtilService.Arredonda(f111 + f123 + f242, 2))
        ' The difference is the file total minus the payroll total; for example, file discounts of
        ' 150.00 against sheet totals 100.00 + 30.00 + 15.00 = 145.00 give 5.00, shown in red, and
        ' only exactly 0 is shown in grey.
        Dim Dif = UtilService.Arredonda(FichADSE.FicheiroADSE_Valores.Sum(Function(x) x.Desconto_Final) - (f111 + f123 + f242), 2)
        txtDiferenca.Text = Utils.FormatarTexto2CasaDecimais(Dif)
        txtDiferenca.ForeColor = If(Dif <> 0, Color.Red, Color.DimGray)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the in-memory line list, skipping lines that fail the name or
    ''' funding-source filter.
    ''' </summary>
    Private Sub PreencheGridFicheiro(IdNome As Integer, IdFF As Integer)
        Cursor = Cursors.WaitCursor
        DGListaFicheirosADSE.Clear()
        For Each ItmLin As DTOLinhaFicheiroADSE In FichADSE.FicheiroADSE_Valores
            ' The name combo's value is compared with Numero_Processo, not with the staff id.
            If IdNome <> 0 AndAlso ItmLin.Numero_Processo <> IdNome Then Continue For
            ' The funding-source id is translated to its code through DictFF; an id missing from
            ' the dictionary applies no filter.
            If IdFF <> 0 AndAlso DictFF.ContainsKey(IdFF) AndAlso ItmLin.Fonte_Financiamento <> DictFF(IdFF) Then Continue For
            ' Manually added lines get " (M)" after the name so they can be told apart from
            ' calculated ones.
            DGListaFicheirosADSE.Rows.Add(ItmLin.NUB_Beneficiario, ItmLin.Nome_Beneficiario & If(ItmLin.Registo_Manual, " (M)", ""), ItmLin.Tipo_Movimento, ItmLin.AnoMes_Reporte, ItmLin.Fonte_Financiamento, ItmLin.Remuneracao_Final, ItmLin.Desconto_Final, ItmLin.Contribuicao_Final, " ")
            ' The DTO stored in Tag is what the click, double-click and delete handlers read back.
            DGListaFicheirosADSE.LastRow().Tag = ItmLin
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub DGListaFicheirosADSE_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFicheirosADSE.CellClick
        ' RowIndex -1 is the header row, which has no line attached.
        If e.RowIndex <> -1 Then RaiseEvent PessoalSelecionadoChanged(CType(DGListaFicheirosADSE.Rows(e.RowIndex).Tag, DTOLinhaFicheiroADSE).FK_Pessoal)
    End Sub

    ''' <summary>
    ''' Opens the line editor for the current period and file; when BloquearJanela is set the
    ''' editor's data is locked, and a save comes back through GravouJanelaFicheiro.
    ''' </summary>
    Private Sub AbreLinha(Linha As DTOLinhaFicheiroADSE)
        Dim F As New JADSE With {.AnoVencimento = CInt(cmbAno.SelectedValue), .MesVencimento = CInt(cmbMes.SelectedValue), .linhaFicheiro = Linha, .pkFicheiroADSE = FichADSE.PK_FicheriroADSE}
        If BloquearJanela Then F.BloquearDados()
        AddHandler F.GravouDados, AddressOf GravouJanelaFicheiro
        F.PopulateForm()
        F.ShowDialog()
    End Sub

    Private Sub DGListaFicheirosADSE_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFicheirosADSE.CellDoubleClick
        If DGListaFicheirosADSE.CurrentRow IsNot Nothing Then AbreLinha(CType(DGListaFicheirosADSE.CurrentRow.Tag, DTOLinhaFicheiroADSE))
    End Sub

    ''' <summary>
    ''' Handles a save from the line editor: records an automatic note with the line's discount,
    ''' adds a new line to the in-memory list if it is not already there, and rebuilds the grid.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(NovoRegisto As Boolean, L As DTOLinhaFicheiroADSE)
        Dim Txt = String.Format("Linha {0}, ano/mês: {1}, tipo: {2}, remuneração: {3}", If(NovoRegisto, "adicionada", "alterada"), L.AnoMes_Reporte, L.Tipo_Movimento, L.Remuneracao_Final.ToString("0.00"))
        Dim nota As New DTONotasMensais(0, L.FK_Pessoal, L.Nome_Beneficiario, L.Numero_Processo.ToString, "ADSE", Txt, L.Desconto_Final, cmbMes.SelectedValue, Nothing, DTONotasMensais.Tipo.Automatica, True)
        Call New NotasMensaisService().SaveNotaMensal(UserHelper.IDDaEscola, cmbAno.SelectedValue, nota, UserHelper.LogUtilizadorIP)
        ' Edited lines are already in the list, so the Contains check stops them from being added
        ' a second time.
        If Not FichADSE.FicheiroADSE_Valores.Contains(L) Then FichADSE.FicheiroADSE_Valores.Add(L)
        PreencheGridFicheiro()
    End Sub

    ''' <summary>
    ''' The line is only deleted after the user confirms in the Yes/No box.
    ''' </summary>
    Private Sub btApagarFicheiroADSE_Click(sender As Object, e As EventArgs) Handles btApagarFicheiroADSE.Click
        If DGListaFicheirosADSE.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
            Exit Sub
        End If
        Dim JYesNo As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Registo", .ConteudoMensagem = "Apagar o registo seleccionado?"}
        AddHandler JYesNo.BotaoSimClicked, AddressOf ApagaRegisto
        JYesNo.ShowDialog()
    End Sub

    Private Sub btNovoFicheiroADSE_Click(sender As Object, e As EventArgs) Handles btNovoFicheiroADSE.Click
        ' New lines need a saved header, because the editor is given the header's primary key.
        If FichADSE Is Nothing OrElse FichADSE.PK_FicheriroADSE = 0 Then
            MostraMessageBox("Nova Linha", "Não é possivel acrescentar registos (Ficheiro não gravado)")
            Exit Sub
        End If
        ' The report month is the year text followed by the two-digit month, so month 3 adds "03"
        ' to the year shown in the combo.
        AbreLinha(New DTOLinhaFicheiroADSE With {.AnoMes_Reporte = cmbAno.GetItemText(cmbAno.SelectedItem) & Format(CInt(cmbMes.SelectedValue), "00"), .Registo_Manual = True, .Tipo_Movimento = "0"})
    End Sub

    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichADSE Is Nothing Then
            MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If
        ' Recalculation runs only after confirmation because it deletes the data already saved for
        ' this file.
        Dim JYesNo As New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular", .ConteudoMensagem = "Recalcular Ficheiro para a ADSE?" & vbNewLine & vbNewLine & " - Ao recalcular irá eliminar os dados já gravados"}
        AddHandler JYesNo.BotaoSimClicked, AddressOf RecalculaValores
        JYesNo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Order matters: the stored file is deleted first, the month is then reloaded through
    ''' PreencheADSE, and finally the automatic ADSE notes for the period are deleted.
    ''' </summary>
    Private Sub RecalculaValores()
        Cursor = Cursors.WaitCursor
        ServicoADSE.ApagaFicheiroADSE(FichADSE.PK_FicheriroADSE, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        PreencheADSE(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        Call New NotasMensaisService().ApagarNotasMensais(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "ADSE", True)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Tag keeps the last year loaded so a repeated selection does not clear the screen; a new year
    ''' clears everything and refills the month list.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Inicio OrElse cmbAno.SelectedItem Is Nothing OrElse CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub
        LimpaRegistos()
        cmbAno.Tag = cmbAno.SelectedValue
        PreencheComboMeses(CInt(cmbAno.SelectedValue))
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        ' Changes are ignored while Inicio is set, while the month Tag is still Nothing, or when
        ' the month is the one already loaded; otherwise the screen is cleared and the month's
        ' file is loaded.
        If Inicio OrElse cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse cmbMes.Tag Is Nothing OrElse CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub
        LimpaRegistos()
        cmbMes.Tag = cmbMes.SelectedValue
        PreencheADSE(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
    End Sub

End Class
