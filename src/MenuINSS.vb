' Shows, edits and exports the monthly INSS (social security) file of the current school for a
' chosen year and month. PopulateForm works out the access rights and the active year and month,
' then selects them in the combos, and their change handlers load the file through PreencheINSS.
' FichINSS holds the loaded file, and its line list is the one source for the grid, the name and
' event filters and the totals. The edit window and the delete path change that list and then
' rebuild the grid. Before export, lines with a missing or shared INSS number go to a PDF error
' report, and only a clean list is written as a text file.
Imports System.Text
Imports Gizmox.WebGUI.Forms
Imports InovarDAL
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.CrystalReportsExtensions
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

Public Class MenuINSS
    Inherits UserControlBase
    Implements IConfigureAccess

#Region " Handlers "

    ''' <summary>
    ''' Raised when a grid row is clicked, carrying that line's _FKPessoal so a host can follow the
    ''' selected person.
    ''' </summary>
    Public Event PessoalSelecionadoChanged(ByVal IDFuncionario As Integer)

#End Region

#Region " Properties "

    ''' <summary>
    ''' Grupo and NomeDescritivo are the keys DefineAcesso uses to find this menu's access profile,
    ''' and they also fill the default confp below.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Segurança Social"
        End Get
    End Property

#End Region

#Region " Variáveis "

    ''' <summary>
    ''' Loaded in PopulateForm from DescontosService.
    ''' </summary>
    Private _IDDescontoSS As Int32 = 0

    Private AnoActivo As Int32 = 0
    Private MesActivo As Int32 = 0

    ''' <summary>
    ''' While True, the combo SelectedValueChanged handlers do nothing, so filling combos in code
    ''' does not reload or refilter data.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' True when the month may not be changed. It hides the change buttons and makes the edit
    ''' window read-only.
    ''' </summary>
    Private BloquearJanela As Boolean = False

    ''' <summary>
    ''' Default rights until DefineAcesso replaces them from the user's profile.
    ''' </summary>
    Private confp As configuracaodeAcesso = New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")

    ''' <summary>
    ''' The file of the selected month. Its _FicheiroINSSValores list is changed in place by the
    ''' edit and delete paths.
    ''' </summary>
    Dim FichINSS As DTOFicheiroINSS = Nothing

    ''' <summary>
    ''' Built on every full grid rebuild from the file's lines. They are the sources for the name
    ''' and event filter combos.
    ''' </summary>
    Dim DictNomes As Dictionary(Of Int32, String) = New Dictionary(Of Int32, String)
    Dim DictTipoEvento As Dictionary(Of String, String) = New Dictionary(Of String, String)

    Private sDescont As DescontosService = New DescontosService
    Private sINSS As INSSService = New INSSService
    Private ServicoUtilVenc As UtilVencimentosService = New UtilVencimentosService

#End Region

    ''' <summary>
    ''' Inicio stays True while the combos are filled and is cleared before the year and month are
    ''' selected. Those two assignments then fire the handlers in turn: the year handler fills the
    ''' month combo, and the month handler calls PreencheINSS.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        Inicio = True
        DefineAcesso()

        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)

        _IDDescontoSS = sDescont.DaIDDescontoSS()

        LimpaRegistos()

        PreencheComboAnos()

        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        ' A month of 0 (Nothing for Int32) means no active month, so the last month saved in a
        ' file for the active year is selected instead.
        cmbMes.SelectedValue = If(MesActivo = Nothing, sINSS.DaUltimoMesGravadoFicheiroINSS(UserHelper.IDDaEscola, AnoActivo), MesActivo)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PreencheGridFicheiro(ByVal NumeroProcesso As Int32, ByVal TipoEvento As String)

        Me.Cursor = Cursors.WaitCursor

        DGFicheirosINSS.Clear

        For Each L As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores

            If NumeroProcesso = 0 OrElse L._NumeroProcesso = NumeroProcesso Then

                If Trim(TipoEvento) = "" OrElse L._TipoEvento = TipoEvento Then

                    DGFicheirosINSS.Rows.Add(L._NumeroINSS, L._NomeBeneficiario & If(L._RegistoManual, " (M)", ""), L._NumeroDias, L._ValorRemuneracao, L._ValorComissaoBonus,
                                             L._ValorSubFerias, If(L._TipoEvento = "0", "--", L._TipoEvento), L._DataEvento, " ")

                    Dim R As DataGridViewRow = DGFicheirosINSS.LastRow
                    R.Tag = L
                    R.Cells(dgtEvento.Name).ToolTipText = L._DescricaoEvento

                End If

            End If

        Next

        ' Totals are taken from the rows now shown, so they follow the active filter.
        PreencheTotais()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sums the three amounts from the DTO stored in each row's Tag rather than from cell text,
    ''' then rounds each total to two decimals.
    ''' </summary>
    Private Sub PreencheTotais()

        Dim TotalRemuneracao As Double = 0
        Dim TotalComissao As Double = 0
        Dim TotalFerias As Double = 0

        For Each R As DataGridViewRow In DGFicheirosINSS.Rows
            Dim L As DTOLinhaFicheiroINSS = R.Tag
            TotalRemuneracao += L._ValorRemuneracao
            TotalComissao += L._ValorComissaoBonus
            TotalFerias += L._ValorSubFerias
        Next

        txtTotalRemuneracao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalRemuneracao, 2))
        txtTotalComissao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalComissao, 2))
        txtTotalFerias.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalFerias, 2))

    End Sub

    ''' <summary>
    ''' Full rebuild from FichINSS: lists every line and rebuilds the name and event dictionaries
    ''' from them. When a process number or event type repeats, the first line seen gives its text.
    ''' </summary>
    Private Sub PreencheGridFicheiro()

        Me.Cursor = Cursors.WaitCursor

        DGFicheirosINSS.Clear

        DictNomes.Clear()
        DictTipoEvento.Clear()

        For Each L As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores

            DGFicheirosINSS.Rows.Add(L._NumeroINSS, L._NomeBeneficiario & If(L._RegistoManual, " (M)", ""), L._NumeroDias, L._ValorRemuneracao, L._ValorComissaoBonus,
                                     L._ValorSubFerias, If(L._TipoEvento = "0", "--", L._TipoEvento), L._DataEvento, " ")

            Dim R As DataGridViewRow = DGFicheirosINSS.LastRow
            R.Tag = L
            R.Cells(dgtEvento.Name).ToolTipText = L._DescricaoEvento

            If Not DictNomes.ContainsKey(L._NumeroProcesso) Then
                DictNomes.Add(L._NumeroProcesso, L._NomeBeneficiario)
            End If
            If Not DictTipoEvento.ContainsKey(L._TipoEvento) Then
                DictTipoEvento.Add(L._TipoEvento, L._TipoEvento & " » " & L._DescricaoEvento)
            End If

        Next

        ' Inicio is raised while the filter combos are refilled so that their handlers do not
        ' refilter the grid. Both filters go back to showing all lines.
        Inicio = True
        PreencheComboNomes()
        PreencheComboTipoEvento()
        PreencheTotais()
        Inicio = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Decides the lock state for the month, sets button visibility from it, then loads the file
    ''' and shows its log.
    ''' </summary>
    Private Sub PreencheINSS(ByVal Ano As Int32, ByVal Mes As Int32)

        Me.Cursor = Cursors.WaitCursor

        ' Administrators and the final branch lock only when the service reports the year and
        ' month as blocked. Read-only and consultation users are always locked and also lose the
        ' generate button.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then

            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)

        ElseIf UserHelper.TipoUtilizadorProgramaConsulta OrElse confp.SoLeitura Then

            BloquearJanela = True
            btGerarFicheiro.Visible = False

        ElseIf UserHelper.EscolaUsaGestaoProcessos AndAlso Not UserHelper.EscolaUsaGestaoProcessosVenc AndAlso UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then

            BloquearJanela = True

        Else

            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)

        End If

        ' Each change button needs both an unlocked month and the matching create, edit or delete
        ' right.
        btRecalcular.Visible = Not BloquearJanela AndAlso confp.PEditar
        btNovoFicheiroINSS.Visible = Not BloquearJanela AndAlso confp.PCriar
        btApagarFicheiroINSS.Visible = Not BloquearJanela AndAlso confp.PApagar

        ' The lock flag is passed to the service together with the year and month.
        FichINSS = sINSS.DaFicheiroINSS(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, UserHelper.LogUtilizadorIP, False)

        txtINSS.Text = FichINSS._NISSEntidade

        PreencheGridFicheiro()

        ' A primary key of 0 means the file is not saved yet, so there is no creation or change
        ' date to show.
        If FichINSS._PKFicheiroINSS = 0 Then

            lbLog.Text = ""

        Else

            Dim DDCriacao As String = sINSS.DaDataCriacaoFicheiroINSS(FichINSS._PKFicheiroINSS)
            Dim DDAlteracao As String = sINSS.DaUltimaDataAlteracaoFicheiroINSS(FichINSS._PKFicheiroINSS)

            lbLog.Text = "Criado em " & DDCriacao & ", ultima alteração em " & DDAlteracao & ""

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub PreencheComboAnos()

        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Int32))
        DT.Columns.Add("Valor", GetType(String))

        Dim ListaAnos As List(Of Int32) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i = 0 To ListaAnos.Count - 1
            DT.Rows.Add(ListaAnos(i), ListaAnos(i))
        Next
        DT.AcceptChanges()

        FillCombo(cmbAno, DT, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        ' -1000 acts as a sentinel that no year equals, so the first real selection always differs
        ' from Tag and passes the handler's check.
        cmbAno.Tag = -1000

    End Sub

    Public Sub PreencheComboMeses(ByVal Ano As Int32)

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Int32))
        DT.Columns.Add("Valor", GetType(String))

        ' The dictionary keys become the combo values and its texts become the shown month names.
        Dim DictMeses As Dictionary(Of Int32, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)

        For Each MesID As Int32 In DictMeses.Keys
            DT.Rows.Add(MesID, DictMeses(MesID))
        Next
        DT.AcceptChanges()

        FillCombo(cmbMes, DT, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000

    End Sub

    Private Sub PreencheComboNomes()

        cmbNome.DataSource = Nothing
        cmbNome.Items.Clear()

        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(Int32))
        DT.Columns.Add("Valor", GetType(String))

        ' ID 0 is the "all" entry, which PreencheGridFicheiro reads as no process filter.
        DT.Rows.Add(0, "<Todos>")

        ' Names are listed through UtilService.SortDictionary rather than in the order the lines
        ' were first seen.
        Dim DictNomesOrderBy As Dictionary(Of Int32, String) = UtilService.SortDictionary(DictNomes)

        For Each Key As Int32 In DictNomesOrderBy.Keys
            DT.Rows.Add(Key, DictNomesOrderBy(Key))
        Next

        DT.AcceptChanges()
        cmbNome.Tag = -1000
        FillCombo(cmbNome, DT, "Valor", "ID")
        cmbNome.SelectedItem = 0

    End Sub

    Private Sub PreencheComboTipoEvento()

        cmbTipoEvento.DataSource = Nothing
        cmbTipoEvento.Items.Clear()

        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(String))
        DT.Columns.Add("Valor", GetType(String))

        ' The empty ID is the "all" entry, matching the blank-type test in the filtering overload.
        DT.Rows.Add("", "<Todos>")

        For Each Key As String In DictTipoEvento.Keys
            ' Type "0" is shown as "--", the same mark the grid uses for a line with no event.
            If Key = "0" Then
                DT.Rows.Add(Key, "--")
            Else
                DT.Rows.Add(Key, DictTipoEvento(Key))
            End If
        Next

        DT.AcceptChanges()
        ' Set as a string because the event handler compares Tag and value with CStr.
        cmbTipoEvento.Tag = "-1000"
        FillCombo(cmbTipoEvento, DT, "Valor", "ID")
        cmbTipoEvento.SelectedItem = 0

    End Sub

    Private Sub cmbAno_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedValueChanged

        ' Tag holds the last year handled, so choosing the same year again does not clear and
        ' reload.
        If Not Inicio AndAlso cmbAno.SelectedItem IsNot Nothing AndAlso CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then

            LimpaRegistos()
            cmbAno.Tag = cmbAno.SelectedValue
            ' The month is cleared before the new year's months are loaded, so no data shows until
            ' a month is chosen.
            cmbMes.SelectedItem = Nothing
            PreencheComboMeses(cmbAno.SelectedValue)

        End If

    End Sub

    Private Sub cmbMes_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedValueChanged

        ' Both combos must have a selection and the month must differ from the last one handled
        ' before the month's file is loaded.
        If Not Inicio AndAlso cmbAno.SelectedItem IsNot Nothing AndAlso cmbMes.SelectedItem IsNot Nothing AndAlso cmbMes.Tag IsNot Nothing AndAlso
            CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then

            LimpaRegistos()
            cmbMes.Tag = cmbMes.SelectedValue
            PreencheINSS(cmbAno.SelectedValue, cmbMes.SelectedValue)

        End If

    End Sub

    Private Sub btNovoFicheiroINSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovoFicheiroINSS.Click

        ' A new line needs the file's primary key, so it can only be added once the file has been
        ' saved.
        If FichINSS Is Nothing OrElse FichINSS._PKFicheiroINSS = 0 Then

            MostraMessageBox("Nova Linha", "Não é possivel acrescentar registos (Ficheiro não gravado)")
            Exit Sub

        End If

        Dim NovaLinha As DTOLinhaFicheiroINSS = New DTOLinhaFicheiroINSS(0, FichINSS._PKFicheiroINSS, 0, 0, 0, "", "", 0, 0, 0, 0, "0", "", "", "", True, "", 0, 0, 0, 0)

        Dim j As JINSS = New JINSS
        ' On save the edit window calls GravouJanelaFicheiro, which adds the line to the list and
        ' redraws the grid.
        AddHandler j.GravouDados, AddressOf GravouJanelaFicheiro
        j.PopulateForm(NovaLinha, FichINSS._PKFicheiroINSS)
        j.ShowDialog()

    End Sub

    Private Sub DGFicheirosSS_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFicheirosINSS.CellClick

        ' A row index of -1 is the header row, which carries no line in its Tag.
        If e.RowIndex <> -1 Then
            Dim L As DTOLinhaFicheiroINSS = DGFicheirosINSS.Rows(e.RowIndex).Tag
            RaiseEvent PessoalSelecionadoChanged(L._FKPessoal)
        End If

    End Sub

    Private Sub btRecalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRecalcular.Click

        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichINSS Is Nothing Then

            MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub

        End If

        Dim Msg As String = "Recalcular Ficheiro para INSS?" & vbCrLf & vbCrLf &
                            " - Ao recalcular irá eliminar os dados já gravados"

        ' The work runs only from the Yes-button event, so closing the dialog any other way leaves
        ' the data as it is.
        Dim YesOrNo As MyYesOrNoMessageBox = New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular",
                                                                           .ConteudoMensagem = Msg}
        AddHandler YesOrNo.BotaoSimClicked, AddressOf RecalculaValores
        YesOrNo.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the saved file through the service, then reloads the same month through PreencheINSS
    ''' so that DaFicheiroINSS supplies the file again.
    ''' </summary>
    Private Sub RecalculaValores()

        Me.Cursor = Cursors.WaitCursor

        sINSS.ApagaFicheiroINSS(FichINSS._PKFicheiroINSS, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        PreencheINSS(cmbAno.SelectedValue, cmbMes.SelectedValue)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' When an existing line is edited, the old line is taken from the current row's Tag, so the
    ''' edited row must still be current when the window saves. The saved line is added at the end
    ''' of the list and the grid is rebuilt from it.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(ByVal NovoRegisto As Boolean, ByVal L As DTOLinhaFicheiroINSS)

        If Not NovoRegisto Then
            Dim LDesconto As DTOLinhaFicheiroINSS = DGFicheirosINSS.CurrentRow.Tag
            FichINSS._FicheiroINSSValores.Remove(LDesconto)
        End If

        FichINSS._FicheiroINSSValores.Add(L)
        PreencheGridFicheiro()

    End Sub

    Private Sub DGFicheirosSS_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFicheirosINSS.CellDoubleClick

        If DGFicheirosINSS.CurrentRow IsNot Nothing Then

            Dim ConfiguraDescontoSS As DTOLinhaFicheiroINSS = DGFicheirosINSS.CurrentRow.Tag
            Dim j As JINSS = New JINSS

            ' Locking must come before PopulateForm, so the window opens already read-only.
            If BloquearJanela Then j.BloquearDados()
            AddHandler j.GravouDados, AddressOf GravouJanelaFicheiro
            j.PopulateForm(ConfiguraDescontoSS, FichINSS._PKFicheiroINSS)
            j.ShowDialog()

        End If

    End Sub

    Private Sub btApagarFicheiroINSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarFicheiroINSS.Click

        If DGFicheirosINSS.CurrentRow Is Nothing Then

            MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
            Exit Sub

        End If

        Dim YesOrNo As MyYesOrNoMessageBox = New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Registo",
                                                                           .ConteudoMensagem = "Apagar o registo selecionado?"}
        AddHandler YesOrNo.BotaoSimClicked, AddressOf ApagaRegisto
        YesOrNo.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the current row's line through the service first, then removes it from the in-memory
    ''' list. The full rebuild also refreshes the filter combos, so a name or event type with no
    ''' lines left drops out of them.
    ''' </summary>
    Private Sub ApagaRegisto()

        Me.Cursor = Cursors.WaitCursor

        Dim L As DTOLinhaFicheiroINSS = DGFicheirosINSS.CurrentRow.Tag

        sINSS.ApagaLinhaFicheiroINSS(L._PKLinhaFicheiroINSS, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        FichINSS._FicheiroINSSValores.Remove(L)
        DGFicheirosINSS.Rows.Remove(DGFicheirosINSS.CurrentRow)
        PreencheGridFicheiro()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btGerarFicheiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGerarFicheiro.Click

        ' Export needs a year, a month, shown rows, a saved file and an entity NISS. Each failure
        ' shows a message and stops.
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or DGFicheirosINSS.Rows.Count = 0 Then

            MostraMessageBox("Gerar Ficheiro para INSS", "Não é possível gerar o ficheiro")
            Exit Sub

        ElseIf FichINSS Is Nothing Then

            MostraMessageBox("Gerar Ficheiro para INSS", "Não é possível gerar o ficheiro")
            Exit Sub

        ElseIf FichINSS._PKFicheiroINSS = 0 Then

            MostraMessageBox("Gerar Ficheiro para INSS", "Não é possível gerar o ficheiro")
            Exit Sub

        ElseIf Trim(txtINSS.Text) = "" Then

            MostraMessageBox("Gerar Ficheiro para INSS", "Não indicou o Nº de NISS da Entidade")
            Exit Sub

        End If

        Me.Cursor = Cursors.WaitCursor

        ' A NISS typed in the text box is saved to the file before the checks, but only when it
        ' differs from the loaded value.
        If Trim(txtINSS.Text) <> FichINSS._NISSEntidade Then sINSS.UpdateNissEntidade(FichINSS._PKFicheiroINSS, txtINSS.Text, UserHelper.LogUtilizadorIP)

        Dim DT As New DataTable
        DT.Columns.Add("Tipo", GetType(String))
        DT.Columns.Add("Processo", GetType(Int32))
        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("Observacoes", GetType(String))
        DT.AcceptChanges()

        For Each L As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores
            ' A blank INSS number or "0" counts as missing.
            If Trim(L._NumeroINSS) = "" Or L._NumeroINSS = "0" Then
                DT.Rows.Add("Beneficiários sem Nº INSS", L._NumeroProcesso, L._NomeBeneficiario, "")
            End If
        Next

        ' The result is used as the list of distinct INSS numbers, each one then matched against
        ' every line.
        Dim CaractsRep As List(Of String) = FichINSS._FicheiroINSSValores.Distinct(Function(x) x._NumeroINSS).ToList()

        For i = 0 To CaractsRep.Count - 1

            Dim MesmoNISSNome As List(Of String) = New List(Of String)

            ' Lines are grouped by INSS number as unique process#name pairs. For example, one
            ' number on two lines for process 5 "A" and one for process 7 "B" gives two pairs and
            ' adds two error rows. Several lines with blank numbers are grouped the same way.
            For Each L As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores.Where(Function(x) x._NumeroINSS = CaractsRep(i))
                Dim Str As String = L._NumeroProcesso & "#" & L._NomeBeneficiario
                If Not MesmoNISSNome.Contains(Str) Then
                    MesmoNISSNome.Add(Str)
                End If
            Next

            If MesmoNISSNome.Count > 1 Then
                For j = 0 To MesmoNISSNome.Count - 1
                    Dim A As String() = Split(MesmoNISSNome(j), "#")
                    DT.Rows.Add("Beneficiários com Nº INSS Repetido", A(0), A(1), CaractsRep(i))
                Next
            End If

        Next

        ' Any error row stops generation and sends the PDF report instead, so a file is only
        ' written from a list with no missing or shared numbers.
        If DT.Rows.Count <> 0 Then

            ImprimeRelatorioErros(DT)

            Me.Cursor = Cursors.Default

        Else

            GeraFicheiro()

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub cmbNome_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNome.SelectedValueChanged

        ' Combines the new name filter with the current event type filter. Tag prevents a redraw
        ' when the same value is chosen again.
        If Not (Inicio Or cmbNome.SelectedItem Is Nothing) AndAlso CInt(cmbNome.Tag) <> CInt(cmbNome.SelectedValue) Then

            cmbNome.Tag = cmbNome.SelectedValue

            Dim TipoEvento As String = ""
            If cmbTipoEvento.SelectedItem IsNot Nothing Then TipoEvento = cmbTipoEvento.SelectedValue

            PreencheGridFicheiro(cmbNome.SelectedValue, TipoEvento)

        End If

    End Sub

    Private Sub ImprimeRelatorioErros(ByVal DT As DataTable)

        Using R As New PE070_Relatorio_ErrosFicheiroSS

            ' The formula values are wrapped in single quotes so the report reads them as string
            ' literals.
            R.Database.Tables(0).SetDataSource(DT)
            R.DataDefinition.FormulaFields("AnoCivil").Text = "'" & cmbAno.GetItemText(cmbAno.SelectedItem) & "'"
            R.DataDefinition.FormulaFields("Mes").Text = "'" & cmbMes.GetItemText(cmbMes.SelectedItem) & "'"
            R.DataDefinition.FormulaFields("Titulo").Text = "'RELATÓRIO DE ERROS NA GERAÇÃO DO FICHEIRO INSS'"

            R.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE070" & "'"

            R.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            R.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            R.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            R.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The report is exported to a PDF stream and sent as a download. Using disposes the
            ' report afterwards.
            SendFile(R.ExportToStream(DownloadContentType.PDF.ToCrystalFormat()), "ErrosFicheiroINSS.pdf", DownloadContentType.PDF)

        End Using

    End Sub

    Private Sub cmbTipoEvento_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoEvento.SelectedValueChanged

        ' Same as the name handler but for event types, keeping the name filter that is currently
        ' chosen.
        If Not (Inicio Or cmbTipoEvento.SelectedItem Is Nothing) AndAlso CStr(cmbTipoEvento.Tag) <> CStr(cmbTipoEvento.SelectedValue) Then

            cmbTipoEvento.Tag = cmbTipoEvento.SelectedValue

            Dim Nome As Int32 = 0
            If cmbNome.SelectedItem IsNot Nothing Then Nome = cmbNome.SelectedValue

            PreencheGridFicheiro(Nome, cmbTipoEvento.SelectedValue)

        End If

    End Sub

    ''' <summary>
    ''' Resets the shown data only. FichINSS and the filter combos are left as they are.
    ''' </summary>
    Private Sub LimpaRegistos()

        DGFicheirosINSS.Clear()
        lbLog.Text = ""
        txtTotalRemuneracao.Text = "0,00"
        txtTotalComissao.Text = "0,00"
        txtTotalFerias.Text = "0,00"

    End Sub

    ''' <summary>
    ''' Builds FICHEIROS VENCIMENTOS\INSS\&lt;month text&gt;-&lt;year text&gt; under the web root,
    ''' creating one level at a time, then writes the export there and sends it.
    ''' </summary>
    Private Sub GeraFicheiro()

        Dim ANOLet As String = cmbAno.GetItemText(cmbAno.SelectedItem)
        Dim VnCem As Int32 = cmbMes.SelectedValue
        Dim MESLet As String = cmbMes.GetItemText(cmbMes.SelectedItem)

        Dim NomeFicheiro As String = ""
        Dim Diretoria As String = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        VerificaExisteDirectoriaECria(Diretoria)

        Diretoria = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\INSS"
        VerificaExisteDirectoriaECria(Diretoria)

        Diretoria = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\INSS\" & MESLet & "-" & ANOLet & ""
        VerificaExisteDirectoriaECria(Diretoria)

        ' Month values above 12 are mapped by the service back to a month number before that
        ' number is used in the file name.
        If VnCem > 12 Then VnCem = UtilVencimentosService.GetMesNormalDoMesAdicional(VnCem)

        ' Months below 10 get a leading zero. For month 3, MESL is "03" and the name is the NISS
        ' text + "03" + year text + ".txt".
        Dim MESL As String = If(VnCem < 10, "0", "") & VnCem
        Dim AnoMes As String = ANOLet & MESL

        NomeFicheiro = txtINSS.Text & MESL & ANOLet & ".txt"

        Dim CaminhoFicheiro As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(Diretoria, NomeFicheiro))
        Dim DiretoriaCompleta As String = System.IO.Path.GetFullPath(Diretoria).TrimEnd(System.IO.Path.DirectorySeparatorChar)

        ' The NISS text goes into the file name, so a separator or ".." in it would put the file
        ' in another folder. A path whose folder is not the target folder is rejected as an
        ' invalid NISS.
        If Not String.Equals(System.IO.Path.GetDirectoryName(CaminhoFicheiro), DiretoriaCompleta, StringComparison.OrdinalIgnoreCase) Then
            MostraMessageBox("Gerar Ficheiro para INSS", "Nº de NISS da Entidade inválido")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' An existing file of the same name is deleted first, so each export holds only the
        ' current lines.
        If Dir(CaminhoFicheiro) <> "" Then
            Kill(CaminhoFicheiro)
        End If

        ' The service builds the content from the file's current line list, and it is written as
        ' UTF-8.
        Dim ConteudoFicheiro As StringBuilder = sINSS.CriaFicheiroExportacaoINSS(FichINSS._FicheiroINSSValores)
        System.IO.File.WriteAllText(CaminhoFicheiro, ConteudoFicheiro.ToString, System.Text.Encoding.UTF8)

        SendFile(CaminhoFicheiro, NomeFicheiro, DownloadContentType.ExcelOpenXML)

    End Sub

    Private Sub DefineAcesso()

        ' Users of the Inovar program type get full create, edit and delete rights without a
        ' profile lookup.
        If UserHelper.TipoUtilizadorProgramaInovar Then

            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")

            Exit Sub

        End If

        ' The profile is matched by menu group and descriptive name.
        confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

        btGerarFicheiro.Visible = confp.PCriar
        btRecalcular.Visible = confp.PCriar OrElse confp.PEditar

    End Sub

End Class
