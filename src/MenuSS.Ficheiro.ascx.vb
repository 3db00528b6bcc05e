' Provides the SS file screen of MenuSS: lines in FichSS.FicheiroSS_Valores are edited through a
' JSS dialog or deleted after confirmation, filtered through combo boxes, checked for data errors
' and then handed to JFicheiroSS for generation. Each grid row in DGFicheirosSS keeps its
' DTOLinhaFicheiroSS in Tag, so edit and delete read the row's Tag, update the list, and then
' rebuild both grids. Every added, changed or deleted line also saves a monthly note for the
' beneficiary's process, with the signed value change. The employer-sheet difference can be
' corrected, the totals cleared, and access rights decide which buttons show.
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.Utils
Imports InovarDotNet.InovarDirector
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.CrystalReportsExtensions
Imports InovarServices.GLOBAL_
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports PessoalDashboard
Imports System.Drawing
Imports i9.Blazor.Gizmox
Imports InovarServices.GLOBAL_.UserHelper


Partial Public Class MenuSS
    Inherits UserControlBase
    Implements IConfigureAccess

#Region " Ficheiro SS "

    ''' <summary>
    ''' Runs when a JSS dialog raises GravouDados. A new line's note carries its full remuneration;
    ''' a changed line's note carries only the change against the value shown in the grid, rounded
    ''' to 2 decimals. The current row must still be the one that opened the dialog, because its Tag
    ''' is the object removed.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(NovoRegisto As Boolean, L As DTOLinhaFicheiroSS)

        Dim Txt = $"Linha adicionada, ano/mês: {L.AnoMes_Referencia}, natureza: {L.Sigla_NaturezaRemun} remuneração: {L.Remuneracao_Final.ToString("0.00")}"

        ' Example: the grid shows 500.00 and the line is saved as 650.25, so the note value is
        ' 150.25; a new line of 650.25 gives 650.25.
        Dim ValorNota As Double = L.Remuneracao_Final
        If Not NovoRegisto Then
            Txt = $"Linha alterada, ano/mês: {L.AnoMes_Referencia}, natureza: {L.Sigla_NaturezaRemun} remuneração: {L.Remuneracao_Final.ToString("0.00")}"

            Dim selectedRow = DGFicheirosSS.CurrentRow()
            ' With no current row or a non-numeric cell, the note keeps the full remuneration even
            ' for a change.
            If selectedRow IsNot Nothing AndAlso IsNumeric(selectedRow.Cells(dgtRemuneracao.Index).Value) Then
                Dim ValorActual As Double = CDbl(selectedRow.Cells(dgtRemuneracao.Index).Value)
                ValorNota = UtilService.Arredonda(L.Remuneracao_Final - ValorActual, 2)
            End If
        End If

        'nota p/ o processo
        Dim nota As New DTONotasMensais(0, L.FK_Pessoal, L.Nome_Beneficiario, L.Numero_Processo.ToString, "SS", Txt, ValorNota, Me.cmbMes.SelectedValue,, DTONotasMensais.Tipo.Pagamento, True)
        Dim strService As New NotasMensaisService
        ' The note is saved before the list is touched, with the year's SelectedValue, while the
        ' grid refresh below uses the year's display text.
        strService.SaveNotaMensal(UserHelper.IDDaEscola, cmbAno.SelectedValue, nota, UserHelper.LogUtilizadorIP)

        'Apaga o registo antigo
        If Not NovoRegisto Then
            'Apaga o valor anterior
            Dim linhaAApagar = CType(DGFicheirosSS.CurrentRow.Tag, DTOLinhaFicheiroSS)
            ' The edited line comes back as the DTO L, so the old Tag object is removed first;
            ' otherwise both versions would stay in the list and be counted.
            FichSS.FicheiroSS_Valores.Remove(linhaAApagar)
        End If

        FichSS.FicheiroSS_Valores.Add(L)

        ' Rebuilt after the list changes so the grid and every row's Tag match FichSS again.
        PreencheGridFicheiro()

        'Actualizar a grid de valores por taxa SS
        PreencheGridTaxasSS(cmbAno.GetItemText(cmbAno.SelectedItem), cmbMes.SelectedValue)

    End Sub

    ''' <summary>
    ''' Opens the line in a JSS dialog seeded with the chosen year text, month value, the row's DTO
    ''' and the file key. BloquearDados is applied before PopulateForm so the form loads read-only
    ''' when BloquearJanela is set.
    ''' </summary>
    Private Sub DGFicheirosSS_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFicheirosSS.CellDoubleClick
        If (DGFicheirosSS.CurrentRow() IsNot Nothing) Then
            Dim oLinha = CType(DGFicheirosSS.CurrentRow.Tag, DTOLinhaFicheiroSS)
            Dim F As New JSS
            F.AnoVencimento = cmbAno.GetItemText(cmbAno.SelectedItem)
            F.MesVencimento = cmbMes.SelectedValue
            F.linhaFicheiro = oLinha
            F.pkFicheiroSS = FichSS.PK_FicheiroSS
            If BloquearJanela Then
                F.BloquearDados
            End If
            ' A new JSS is created on each double-click, so each dialog gets exactly one
            ' subscription to the save handler.
            AddHandler F.GravouDados, AddressOf GravouJanelaFicheiro
            F.PopulateForm()
            F.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Only asks for confirmation; the deletion happens in ApagaRegisto when the Yes button is
    ''' clicked.
    ''' </summary>
    Private Sub btApagarFicheiroSS_Click(sender As Object, e As EventArgs) Handles btApagarFicheiroSS.Click
        If DGFicheirosSS.CurrentRow() Is Nothing Then
            Utils.MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
        Else
            Dim JYesNo As New MyYesOrNoMessageBox
            JYesNo.TituloMensagem = "Apagar Registo"
            JYesNo.ConteudoMensagem = "Apagar o registo seleccionado?"
            AddHandler JYesNo.BotaoSimClicked, AddressOf ApagaRegisto
            JYesNo.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the line in storage by its key, saves a note with the negated remuneration (a 320.00
    ''' line gives -320.00), then removes it from the list and the grid and refreshes both grids.
    ''' The same user name, built from the caller IP, goes to the delete and the note.
    ''' </summary>
    Private Sub ApagaRegisto()
        Cursor = Cursors.WaitCursor

        ' Read before the grid row is removed below, since the DTO is reached only through the
        ' current row's Tag.
        Dim L As DTOLinhaFicheiroSS = CType(DGFicheirosSS.CurrentRow.Tag, DTOLinhaFicheiroSS)

        Dim NomeUtilizador = Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context))

        ServicoSS.ApagaLinhaFicheiroSS(L.PK_LinhaFicheiroSS, NomeUtilizador)

        Dim Txt = $"Linha apagada, ano/mês: {L.AnoMes_Referencia}, natureza: {L.Sigla_NaturezaRemun} remuneração: {L.Remuneracao_Final.ToString("0.00")}"

        'nota p/ o processo
        Dim nota As New DTONotasMensais(0, L.FK_Pessoal, L.Nome_Beneficiario, L.Numero_Processo.ToString, "SS", Txt, -L.Remuneracao_Final, Me.cmbMes.SelectedValue,, DTONotasMensais.Tipo.Pagamento, True)
        Dim strService As New NotasMensaisService
        strService.SaveNotaMensal(UserHelper.IDDaEscola, cmbAno.SelectedValue, nota, NomeUtilizador)

        'Apaga o um valor anterior
        FichSS.FicheiroSS_Valores.Remove(L)
        ' The row goes from the grid as well as the list so the refresh starts from both without
        ' it.
        DGFicheirosSS.Rows.Remove(DGFicheirosSS.CurrentRow())

        PreencheGridFicheiro()

        'Actualizar a grid de valores por taxa SS
        PreencheGridTaxasSS(cmbAno.GetItemText(cmbAno.SelectedItem), cmbMes.SelectedValue)

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Generation needs a chosen year and month, a non-empty grid and a FichSS that already has a
    ''' key. Blank or invalid birth dates, missing NISS and NISS shared by different beneficiaries
    ''' are gathered into one error table; any error prints that report and stops before JFicheiroSS
    ''' opens.
    ''' </summary>
    Private Sub btGerarFicheiro_Click(sender As Object, e As EventArgs) Handles btGerarFicheiro.Click
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or DGFicheirosSS.Rows.Count = 0 Then
            Utils.MostraMessageBox("Gerar Ficheiro para a SS", "Não é possível gerar o ficheiro")
            Exit Sub
        End If
        If FichSS Is Nothing Then
            Utils.MostraMessageBox("Gerar Ficheiro para SS", "Não é possível gerar o ficheiro")
            Exit Sub
        End If
        If FichSS.PK_FicheiroSS = 0 Then
            Utils.MostraMessageBox("Gerar Ficheiro para SS", "Não é possível gerar o ficheiro")
            Exit Sub
        End If

        'Vamos verificar os campos:
        ' Numero de SS
        ' Código e descrição  - ver
        'Data de nascimento

        Cursor = Cursors.WaitCursor
        'Estrutura para gravar erros
        Dim dt_erros As New DataTable
        ' Column order and types match the rows added below and the table bound by
        ' ImprimeRelatorioErros.
        dt_erros.Columns.Add("Tipo", GetType(String))
        dt_erros.Columns.Add("Processo", GetType(Integer))
        dt_erros.Columns.Add("Nome", GetType(String))
        dt_erros.Columns.Add("Observacoes", GetType(String))
        dt_erros.AcceptChanges()
        ' One error row per file line, so a beneficiary with several lines and no birth date is
        ' listed several times.
        For Each LineaSeleccionada In FichSS.FicheiroSS_Valores
            'Se não existem datas de nascimento dos beneficiários falta preencher informação
            If Trim(LineaSeleccionada.Data_Nascimento) = "" OrElse Not IsDate(LineaSeleccionada.Data_Nascimento) Then
                dt_erros.Rows.Add("Beneficiários sem Data de Nascimento", LineaSeleccionada.Numero_Processo, LineaSeleccionada.Nome_Beneficiario, "")
            End If
        Next
        For Each LineaSeleccionada In FichSS.FicheiroSS_Valores
            'Se não existem NUmeros de SS de alguns beneficiários falta preencher informação
            If Trim(LineaSeleccionada.Numero_SS) = "" Or LineaSeleccionada.Numero_SS = "0" Then
                dt_erros.Rows.Add("Beneficiários sem NISS", LineaSeleccionada.Numero_Processo, LineaSeleccionada.Nome_Beneficiario, "")
            End If
        Next
        'Verifica repetidos NUmero de SS

        Dim List_Pks As New List(Of String)
        ' Distinct NISS values, blank ones included, so different beneficiaries who all lack a
        ' NISS are also reported as repeated.
        List_Pks = Linq.Enumerable.ToList((Lists.Distinct(FichSS.FicheiroSS_Valores, Function(x) x.Numero_SS)))

        ' For each NISS, collects distinct process#name pairs; only when more than one pair shares
        ' it is each pair reported. Example: NISS X on two lines of process 10 and one of process
        ' 12 gives two pairs, so two error rows with X in Observacoes; several lines of one
        ' process alone give none.
        For i As Integer = 0 To List_Pks.Count - 1
            Dim list_aux As New List(Of String)
            For Each dto As DTOLinhaFicheiroSS In (From item As DTOLinhaFicheiroSS In FichSS.FicheiroSS_Valores
                                                   Where item.Numero_SS = List_Pks(i))

                Dim n As String = dto.Numero_Processo & "#" & dto.Nome_Beneficiario
                If Not list_aux.Contains(n) Then
                    list_aux.Add(n)
                End If
            Next
            If list_aux.Count > 1 Then
                For iax As Integer = 0 To list_aux.Count - 1
                    Dim aux As String = list_aux(iax)
                    ' Splits the pair back into process number and name to fill the Processo and
                    ' Nome columns.
                    Dim myArr() As String = Split(aux, "#") 'numero processo e Nome beneficiário
                    dt_erros.Rows.Add("Beneficiários com NISS Repetido", myArr(0), myArr(1), List_Pks(i))
                Next
            End If

        Next

        ' Any error found, of any kind, blocks generation.
        If dt_erros.Rows.Count <> 0 Then
            'imprimir o relatório de Erros
            ImprimeRelatorioErros(dt_erros)
            Cursor = Cursors.Default
            Exit Sub
        End If

        Dim F As New JFicheiroSS
        F.AnoVencimento = cmbAno.GetItemText(cmbAno.SelectedItem)
        F.MesVencimento = cmbMes.SelectedValue
        F.NomeMesVencimento = cmbMes.GetItemText(cmbMes.SelectedItem)
        F.FicheiroSS = FichSS

        F.PopulateForm()

        ' Cursor is reset before the modal dialog opens, as the wait state covered only the
        ' checks.
        Cursor = Cursors.Default
        F.ShowDialog()

    End Sub

    ''' <summary>
    ''' Binds the error table to the report's first table and sets its formula fields. The header
    ''' subreport gets the school's details, and the report is exported to PDF and sent as a
    ''' download, then disposed by Using.
    ''' </summary>
    Private Sub ImprimeRelatorioErros(DT As DataTable)
        Using rpt As New PE070_Relatorio_ErrosFicheiroSS
            rpt.Database.Tables(0).SetDataSource(DT)
            ' Wrapped in single quotes so Crystal reads each value as a string literal in the
            ' formula.
            rpt.DataDefinition.FormulaFields("AnoCivil").Text = "'" & cmbAno.GetItemText(cmbAno.SelectedItem) & "'"
            rpt.DataDefinition.FormulaFields("Mes").Text = "'" & cmbMes.GetItemText(cmbMes.SelectedItem) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'PE070'"
            rpt.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rpt.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            SendFile(rpt.ExportToStream(InovarMais.Core.[Shared].DownloadContentType.Pdf.ToCrystalFormat), "ErrosFicheiroSS.pdf", InovarMais.Core.[Shared].DownloadContentType.Pdf)
        End Using
    End Sub

    ''' <summary>
    ''' The four filter combos share one pattern: ignore events while Inicio is set or nothing is
    ''' chosen, and skip if the value equals the one kept in Tag. Then store the new value in Tag
    ''' and refill the grid with every filter, using 0 or "" for combos with no selection.
    ''' </summary>
    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        If Inicio Or cmbFF.SelectedItem Is Nothing Then Exit Sub
        ' CInt of an empty Tag is 0, so a first selection whose value is 0 is ignored as
        ' unchanged.
        If CInt(cmbFF.Tag) = CInt(cmbFF.SelectedValue) Then Exit Sub
        cmbFF.Tag = cmbFF.SelectedValue
        Dim pkTrab = 0
        Dim valor As Double = 0
        Dim pkNat As String = ""
        Dim MesRef As String = ""
        If cmbNome.SelectedItem IsNot Nothing Then pkTrab = cmbNome.SelectedValue
        If cmbTaxa.SelectedItem IsNot Nothing Then valor = cmbTaxa.SelectedValue
        If cmbMesRef.SelectedItem IsNot Nothing Then MesRef = cmbMesRef.SelectedValue
        If cmbNatureza.SelectedItem IsNot Nothing Then pkNat = cmbNatureza.SelectedValue
        PreencheGridFicheiro(valor, pkTrab, MesRef, pkNat, cmbFF.SelectedValue)
    End Sub

    ''' <summary>
    ''' Same pattern as cmbFF, filtering by worker; the other filters are read as they stand.
    ''' </summary>
    Private Sub cmbNome_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNome.SelectedValueChanged
        If Inicio Or cmbNome.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbNome.Tag) = CInt(cmbNome.SelectedValue) Then Exit Sub
        cmbNome.Tag = cmbNome.SelectedValue
        Dim ff = 0
        Dim valor As Double = 0
        Dim pkNat As String = ""
        Dim MesRef As String = ""
        If cmbFF.SelectedItem IsNot Nothing Then ff = cmbFF.SelectedValue
        If cmbTaxa.SelectedItem IsNot Nothing Then valor = cmbTaxa.SelectedValue
        If cmbMesRef.SelectedItem IsNot Nothing Then MesRef = cmbMesRef.SelectedValue
        If cmbNatureza.SelectedItem IsNot Nothing Then pkNat = cmbNatureza.SelectedValue
        PreencheGridFicheiro(valor, cmbNome.SelectedValue, MesRef, pkNat, ff)
    End Sub

    ''' <summary>
    ''' Same pattern, with the rate compared as Double.
    ''' </summary>
    Private Sub cmbTaxa_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTaxa.SelectedValueChanged
        If Inicio Or cmbTaxa.SelectedItem Is Nothing Then Exit Sub
        If CDbl(cmbTaxa.Tag) = CDbl(cmbTaxa.SelectedValue) Then Exit Sub
        cmbTaxa.Tag = cmbTaxa.SelectedValue
        Dim pkTrab = 0
        Dim ff = 0
        Dim pkNat As String = ""
        Dim MesRef As String = ""
        If cmbFF.SelectedItem IsNot Nothing Then ff = cmbFF.SelectedValue
        If cmbNome.SelectedItem IsNot Nothing Then pkTrab = cmbNome.SelectedValue
        If cmbMesRef.SelectedItem IsNot Nothing Then MesRef = cmbMesRef.SelectedValue
        If cmbNatureza.SelectedItem IsNot Nothing Then pkNat = cmbNatureza.SelectedValue
        PreencheGridFicheiro(cmbTaxa.SelectedValue, pkTrab, MesRef, pkNat, ff)
    End Sub

    ''' <summary>
    ''' Same pattern, with the nature compared as strings, so an empty Tag matches a value of "".
    ''' </summary>
    Private Sub cmbNatureza_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNatureza.SelectedValueChanged
        If Inicio Or cmbNatureza.SelectedItem Is Nothing Then Exit Sub
        If CStr(cmbNatureza.Tag) = CStr(cmbNatureza.SelectedValue) Then Exit Sub
        cmbNatureza.Tag = cmbNatureza.SelectedValue
        Dim ff = 0
        Dim pkNome = 0
        Dim valor As Double = 0
        Dim MesRef As String = ""
        If cmbTaxa.SelectedItem IsNot Nothing Then valor = cmbTaxa.SelectedValue
        If cmbFF.SelectedItem IsNot Nothing Then ff = cmbFF.SelectedValue
        If cmbNome.SelectedItem IsNot Nothing Then pkNome = cmbNome.SelectedValue
        If cmbMesRef.SelectedItem IsNot Nothing Then MesRef = cmbMesRef.SelectedValue
        PreencheGridFicheiro(valor, pkNome, MesRef, cmbNatureza.SelectedValue, ff)
    End Sub

    ''' <summary>
    ''' Refused when an employer SS sheet for the year and month already has a payment date.
    ''' Non-numeric text in txtDiferenca counts as 0 and shows "no difference"; otherwise
    ''' confirmation leads to CorrigeDiferencaFolhasSS.
    ''' </summary>
    Private Sub btCorrigirDiferenca_Click(sender As Object, e As EventArgs) Handles btCorrigirDiferenca.Click
        Dim Diferenca As Double = 0
        If ServicoFolhas.CheckFolhasVencimentosSSJaTemPagamento(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue) Then
            Utils.MostraMessageBox("Corrigir", "Já existe(m) folha(s) da entidade patronal SS com data de pagamento")
        Else

            If IsNumeric(txtDiferenca.Text) Then
                ' Implicit String to Double conversion, which follows the current culture, as with
                ' the "0,00" text set in LimpaRegistos.
                Diferenca = txtDiferenca.Text
            End If

            If Diferenca = 0 Then
                Utils.MostraMessageBox("Corrigir", "Não existe Diferença")
            Else
                Dim JYesNo As New MyYesOrNoMessageBox
                JYesNo.TituloMensagem = "Diferenças"
                JYesNo.ConteudoMensagem = "Corrigir Diferença na Folha da Entidade Patronal?"
                AddHandler JYesNo.BotaoSimClicked, AddressOf CorrigeDiferencaFolhasSS
                JYesNo.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only after the checks in btCorrigirDiferenca_Click, so it reads txtDiferenca again
    ''' without testing it. It logs the action, then applies the difference to the employer sheets
    ''' for the year and month, passing the FF that GetFF_111 returns for that year. The top panel
    ''' is then recomputed.
    ''' </summary>
    Private Sub CorrigeDiferencaFolhasSS()
        Dim Diferenca As Double = txtDiferenca.Text
        Cursor = Cursors.WaitCursor

        Dim tgService As New TabelasGeraisService
        ' The log entry is written before the sheets are updated.
        tgService.SaveRegistoLOG(UserHelper.AnoCivilPrograma, "BOTAO C - FICHEIRO SS", "Clicou no botão C do menu SS de Ano:" & cmbAno.SelectedValue & " Mes:" & cmbMes.SelectedValue & "", Nothing, UserHelper.LogUtilizadorIP)

        ServicoFolhas.UpdateValorFolhasEntidadeSS(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, Diferenca, GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, ""))

        'Recalcular os valores constantes no painel de cima:
        PreencheGridTaxasSS(cmbAno.SelectedValue, cmbMes.SelectedValue)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Puts the screen in its empty state: grid, log label, every total, descontos and employer
    ''' value per rate column, the difference and the amount to pay all reset to "0,00".
    ''' </summary>
    Private Sub LimpaRegistos()
        UiExtensions.Clear(DGFicheirosSS)
        lbLog.Text = ""

        txtValorTotal111.Text = "0,00"
        txtValorTotal123.Text = "0,00"
        txtValorTotal242.Text = "0,00"
        txtValorTotal.Text = "0,00"

        txtDescontosEmFolhas111.Text = "0,00"
        txtDescontosEmFolhas123.Text = "0,00"
        txtDescontosEmFolhas242.Text = "0,00"
        txtDescontosEmFolhas.Text = "0,00"

        txtEntidadePatronal111.Text = "0,00"
        txtEntidadePatronal123.Text = "0,00"
        txtEntidadePatronal242.Text = "0,00"
        txtEntidadePatronal.Text = "0,00"

        txtDiferenca.Text = "0,00"
        txtTotalAPagar.Text = "0,00"

        ' Restores the plain border on the difference box.
        txtDiferenca.BorderColor = Color.DarkGray

    End Sub

    ''' <summary>
    ''' A program user of the TipoUtilizadorProgramaInovar type gets a fixed configuration; any
    ''' other user gets the profile matched by this menu's group and descriptive name. Generate
    ''' shows only with create permission; recalculate shows with create or edit.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x As configuracaodeAcesso) x.DescMenuPai = Me.Grupo And x.DescSubMenu = NomeDescritivo)
        End If
        btGerarFicheiro.Visible = confp.PCriar
        btRecalcular.Visible = confp.PCriar OrElse confp.PEditar
    End Sub


#End Region

    ''' <summary>
    ''' Verifica numa base diária os horários existentes e os Dias com marcação letiva para o Docente, no manancial para o qual tem acesso.
    ''' Existem três situações:
    ''' 1. Existem dias letivos para o docente mas  não está atribuido um horário durante esse período
    ''' 2. Existem horários para dias não letivos
    ''' 3. Existem horários que parecem estar incorretos tanto por ter horários duplicados, excessos no plafond de horas ou bloco de tempo não coincidente entre os dias que tem horários
    ''' </summary>
    Private Sub btDiasSS_Click(sender As Object, e As EventArgs) Handles btDiasSS.Click

        ' Earlier results and errors are cleared so MostraResultados reports only this run.
        _ErroBarraProgresso = ""
        _DictDiasHorIncompDoc.Clear()

        ' The progress window's key combines a fixed name with the user's LogUtilizadorIP.
        PBar = New TaskBarEx.FrmProgressBar("FichSS_DiasHorIncDocente" & LogUtilizadorIP, True)
        PBar.SetTitle("PE031")
        ' The completion callback is registered before the task starts.
        PBar.Terminou(AddressOf MostraResultados)
        Try
            ' An exception from starting the task is stored as text in _ErroBarraProgresso instead
            ' of being raised.
            PBar.RunTask(AddressOf CheckDiasHorariosIncompletos)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

End Class
