' Screen for a school's monthly social-security (INSS) contribution file. It loads the file for
' the chosen year and month into a grid and lets the user add, edit and delete lines through a
' popup. It can filter the grid by employee, recalculate the month, export the lines to Excel, and
' generate the text file for submission. Choosing a year fills the month list, and choosing a
' month loads the file through PreencheINSS. The loaded DTOFicheiroINSS is kept in FichINSS and
' shared by every handler. The Inicio flag stops the combo handlers from reacting while the code
' itself is refilling the combos.
Imports InovarServices.GLOBAL_
Imports System.IO
Imports System.Text
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports Gizmox.WebGUI.Server.Core
Imports InovarServices.CrystalReportsExtensions
Imports CrystalDecisions.CrystalReports.Engine

Public Class MenuINSS_Angola
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Raised when a grid cell is clicked, carrying the line's _FKPessoal, so a containing screen
    ''' can follow the selected employee.
    ''' </summary>
    Public Event PessoalSelecionadoChanged(IDFuncionario As Integer)

    ''' <summary>
    ''' Active payroll year and month for the school, read in PopulateForm and used as the initial
    ''' combo selections.
    ''' </summary>
    Dim AnoActivo As Integer = 0
    Dim MesActivo As Integer = 0
    ''' <summary>
    ''' While True, the three combo SelectedValueChanged handlers do nothing, so filling or
    ''' resetting a combo from code does not reload data.
    ''' </summary>
    Dim Inicio As Boolean = True
    ''' <summary>
    ''' True when the period must be read-only. It is decided in PreencheINSS, hides the edit
    ''' buttons and locks the popup opened by double-click.
    ''' </summary>
    Dim BloquearJanela As Boolean = False
    ''' <summary>
    ''' Access profile for this screen. DefineAcesso replaces it; its PEditar, PCriar, PApagar and
    ''' SoLeitura flags drive button visibility.
    ''' </summary>
    Dim confp As New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False)

    ''' <summary>
    ''' Currently loaded file. It is Nothing until the first month is loaded, and a _PKFicheiroINSS
    ''' of 0 means it is not yet saved.
    ''' </summary>
    Dim FichINSS As DTOFicheiroINSS = Nothing
    ''' <summary>
    ''' Maps process number to beneficiary name. It is rebuilt from the file lines on every full
    ''' grid refill and used to fill the name filter.
    ''' </summary>
    Dim DictNomes As New Dictionary(Of Integer, String)
    Dim sINSS As New INSSService()
    Dim ServicoUtilVenc As New UtilVencimentosService()


    ''' <summary>
    ''' Group and descriptive name identify this screen in the user's access profiles; DefineAcesso
    ''' matches on both.
    ''' </summary>
    ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Segurança Social"
        End Get
    End Property

    ''' <summary>
    ''' Entry point. It sets access, reads the active period, fills the year list with Inicio True,
    ''' then sets the year and month selections with Inicio False so the handlers cascade into
    ''' loading.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        DefineAcesso()

        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)

        LimpaRegistos()

        PreencheComboAnos()

        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        ' Setting the year first lets its handler fill the month list before the month is chosen.
        ' When no month is active, the last month with a saved file for that year is used instead.
        cmbMes.SelectedValue = If(MesActivo = 0, sINSS.DaUltimoMesGravadoFicheiroINSS(UserHelper.IDDaEscola, AnoActivo), MesActivo)

        ' For Cabo Verde schools the label reads INPS instead of INSS.
        If UserHelper.EscolaPortuguesaCaboVerde Then
            lblAno.Text = "INPS"

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PreencheGridFicheiro(NumeroProcesso As Integer)

        Me.Cursor = Cursors.WaitCursor

        dgFicheirosINSS.Clear()

        For Each linha In FichINSS._FicheiroINSSValores
            If NumeroProcesso = 0 OrElse linha._NumeroProcesso = NumeroProcesso Then
                ' Manual lines get " (M)" appended to the displayed name only; the DTO kept in Tag
                ' is unchanged.
                DGFicheirosINSS.Rows.Add(New Object() {linha._NumeroINSS, linha._NomeBeneficiario & If(linha._RegistoManual = True, " (M)", ""), linha._CategoriaProfissional, linha._ValorRemuneracao, linha._ValorDescontoFuncionario, linha._ValorDescontoEntidade})
                ' Each row keeps its DTO in Tag. Totals, click, edit and delete all read the line
                ' back from there.
                DGFicheirosINSS.LastRow.Tag = linha
            End If
        Next

        PreencheTotais()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sums the DTOs of the rows currently in the grid, so with a name filter the totals cover only
    ''' that person. Each total is rounded to 2 decimals before formatting.
    ''' </summary>
    Private Sub PreencheTotais()

        Dim TotRem As Double = 0
        Dim TotDesc As Double = 0
        Dim TotEnt As Double = 0

        For Each LinhaGrid As DataGridViewRow In DGFicheirosINSS.Rows

            Dim LinhaDTO As DTOLinhaFicheiroINSS = DirectCast(LinhaGrid.Tag, DTOLinhaFicheiroINSS)

            TotRem += LinhaDTO._ValorRemuneracao
            TotDesc += LinhaDTO._ValorDescontoFuncionario
            TotEnt += LinhaDTO._ValorDescontoEntidade

        Next

        'preenche
        txtTotalRemuneracao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotRem, 2))
        txtTotalDesconto.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotDesc, 2))
        txtTotalEntidade.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotEnt, 2))

    End Sub

    ''' <summary>
    ''' Full refill: shows every line and rebuilds DictNomes, keeping the first name seen for each
    ''' process number. It then refills the name combo under Inicio = True, so its handler stays
    ''' silent and the filter goes back to all.
    ''' </summary>
    Private Sub PreencheGridFicheiro()

        'Preenche o Grid
        Me.Cursor = Cursors.WaitCursor

        dgFicheirosINSS.Clear()

        DictNomes.Clear()
        For Each linha In FichINSS._FicheiroINSSValores
            DGFicheirosINSS.Rows.Add(New Object() {linha._NumeroINSS, linha._NomeBeneficiario & If(linha._RegistoManual = True, " (M)", ""), linha._CategoriaProfissional, linha._ValorRemuneracao, linha._ValorDescontoFuncionario, linha._ValorDescontoEntidade})
            DGFicheirosINSS.LastRow.Tag = linha
            If Not DictNomes.ContainsKey(linha._NumeroProcesso) Then
                DictNomes.Add(linha._NumeroProcesso, linha._NomeBeneficiario)
            End If
        Next

        Inicio = True
        PreencheComboNomes()
        PreencheTotais()
        Inicio = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads the file for a period. It first decides BloquearJanela from the user type, then sets
    ''' button visibility, then fetches the file and fills the grid and log label.
    ''' </summary>
    Private Sub PreencheINSS(Ano As Integer, Mes As Integer)

        Me.Cursor = Cursors.WaitCursor

        ' Administrators are blocked only when the service reports the year/month as locked.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)

        ElseIf UserHelper.TipoUtilizadorProgramaConsulta OrElse confp.SoLeitura Then
            BloquearJanela = True
            btGerarFicheiro.Visible = False

        Else
            ' When the school uses process management but not for payroll, users other than the
            ' configured payroll owner are blocked regardless of the period lock.
            If UserHelper.EscolaUsaGestaoProcessos AndAlso Not UserHelper.EscolaUsaGestaoProcessosVenc AndAlso UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                BloquearJanela = True

            Else
                BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)

            End If

        End If

        ' Each button needs both an unblocked period and the matching profile permission. These
        ' settings override the visibility DefineAcesso gave btRecalcular.
        btRecalcular.Visible = Not BloquearJanela And confp.PEditar
        btNovoFicheiroINSS.Visible = Not BloquearJanela And confp.PCriar
        btApagarFicheiroINSS.Visible = Not BloquearJanela And confp.PApagar

        ' The blocking state is passed to the service together with the user's log/IP text.
        FichINSS = sINSS.DaFicheiroINSS(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, UserHelper.LogUtilizadorIP, True)

        'NISS da Entidade
        txtINSS.Text = FichINSS._NISSEntidade

        'Preeche o Grid
        PreencheGridFicheiro()

        'Dados de Log da Classe
        If FichINSS._PKFicheiroINSS = 0 Then
            'Dados de Log da Classe
            lbLog.Text = ""
        Else
            ' Creation and last-change dates are fetched only for a saved file (non-zero key); an
            ' unsaved file leaves the log label empty.
            Dim DataCriacao As String = sINSS.DaDataCriacaoFicheiroINSS(FichINSS._PKFicheiroINSS)
            Dim DataUltAlteracao As String = sINSS.DaUltimaDataAlteracaoFicheiroINSS(FichINSS._PKFicheiroINSS)

            lbLog.Text = "Criado em " & DataCriacao & ", ultima alteração em " & DataUltAlteracao & ""
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds an ID/Valor table from the years the service allows for payroll and binds it with no
    ''' selection. The -1000 Tag ensures that the first real year chosen counts as a change in the
    ''' handler.
    ''' </summary>
    Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim dtAno As New DataTable
        dtAno.Columns.Add("ID", GetType(Integer))
        dtAno.Columns.Add("Valor", GetType(String))

        'anos possiveis de ter vencimentos
        Dim ListaAnosPossiveis = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i As Integer = 0 To ListaAnosPossiveis.Count - 1
            dtAno.Rows.Add(ListaAnosPossiveis(i), ListaAnosPossiveis(i))
        Next

        dtAno.AcceptChanges()
        FillCombo(cmbAno, dtAno, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000

    End Sub

    ''' <summary>
    ''' Same pattern for months of the given year. The service returns a key-to-description
    ''' dictionary, so IDs can include additional months above 12, which GeraFicheiro maps back.
    ''' </summary>
    Public Sub PreencheComboMeses(Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        Dim dtMes As New DataTable
        dtMes.Columns.Add("ID", GetType(Integer))
        dtMes.Columns.Add("Valor", GetType(String))

        'meses possiveis de ter vencimentos
        Dim ListaMesesPossiveis = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)
        For Each chave In ListaMesesPossiveis.Keys
            dtMes.Rows.Add(chave, ListaMesesPossiveis(chave))
        Next

        dtMes.AcceptChanges()
        FillCombo(cmbMes, dtMes, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000

    End Sub

    Private Sub PreencheComboNomes()
        cmbNome.DataSource = Nothing
        cmbNome.Items.Clear()
        Dim dtNome As New DataTable
        dtNome.Columns.Add("ID", GetType(Integer))
        dtNome.Columns.Add("Valor", GetType(String))
        dtNome.Rows.Add(0, "<Todos>")

        Dim DictNomesOrd = UtilService.SortDictionary(DictNomes)
        For Each chave In DictNomesOrd.Keys
            dtNome.Rows.Add(chave, DictNomesOrd(chave))
        Next

        dtNome.AcceptChanges()
        cmbNome.Tag = -1000
        FillCombo(cmbNome, dtNome, "Valor", "ID")
        cmbNome.SelectedItem = 0

    End Sub

    ''' <summary>
    ''' Reacts only to a real year change (Tag holds the last handled value). It clears the screen
    ''' and the month selection, then reloads the month list for the new year.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedValueChanged

        If Not Inicio AndAlso cmbAno.SelectedItem IsNot Nothing Then

            If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then

                LimpaRegistos()
                cmbAno.Tag = cmbAno.SelectedValue
                cmbMes.SelectedItem = Nothing
                PreencheComboMeses(CInt(cmbAno.SelectedValue))

            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the period only when year and month are both selected and the month differs from the
    ''' last handled one in Tag. Reselecting the same month does nothing.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedValueChanged

        If Not Inicio AndAlso cmbAno.SelectedItem IsNot Nothing AndAlso cmbMes.SelectedItem IsNot Nothing AndAlso cmbMes.Tag IsNot Nothing AndAlso CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then

            LimpaRegistos()
            cmbMes.Tag = cmbMes.SelectedValue
            PreencheINSS(cmbAno.SelectedValue, cmbMes.SelectedValue)

        End If

    End Sub

    ''' <summary>
    ''' New lines can only be attached to a saved file, because the blank DTO and the popup both
    ''' need its key.
    ''' </summary>
    Private Sub btNovoFicheiroINSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovoFicheiroINSS.Click

        If FichINSS._PKFicheiroINSS = 0 Then
            MostraMessageBox("Nova Linha", "Não é possivel acrescentar registos (Ficheiro não gravado)")
            Exit Sub
        Else

            'abre uma janela popup com os dados 
            Dim L As New DTOLinhaFicheiroINSS(0, FichINSS._PKFicheiroINSS, 0, 0, 0, "", "", 0, 0, 0, 0, "0", "", "", "", True, "", 0, 0, 0, 0)

            Dim popUpNewLine As New JINSS_Angola()

            ' On save, the popup calls GravouJanelaFicheiro, which merges the returned line and
            ' refreshes the grid.
            AddHandler popUpNewLine.GravouDados, AddressOf GravouJanelaFicheiro
            popUpNewLine.PopulateForm(L, FichINSS._PKFicheiroINSS)
            popUpNewLine.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Header clicks give RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub DGFicheirosSS_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFicheirosINSS.CellClick

        If e.RowIndex <> -1 Then

            Dim linha As DTOLinhaFicheiroINSS = DirectCast(DGFicheirosINSS.Rows.Item(e.RowIndex).Tag, DTOLinhaFicheiroINSS)
            RaiseEvent PessoalSelecionadoChanged(linha._FKPessoal)

        End If

    End Sub

    ''' <summary>
    ''' Needs a loaded file and a selected period, then asks for confirmation. Only the Yes answer
    ''' runs RecalculaValores.
    ''' </summary>
    Private Sub btRecalcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRecalcular.Click

        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichINSS Is Nothing Then
            MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If

        Dim msg As String = "Recalcular Ficheiro para INSS?" & vbNewLine & vbNewLine & " - Ao recalcular irá eliminar os dados já gravados"
        Dim msgbox As New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular", .ConteudoMensagem = msg}
        AddHandler msgbox.BotaoSimClicked, AddressOf RecalculaValores
        msgbox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the saved file on the server, then reloads the period through PreencheINSS. The grid
    ''' then shows whatever the service returns once the saved file is gone.
    ''' </summary>
    Private Sub RecalculaValores()

        Me.Cursor = Cursors.WaitCursor


        sINSS.ApagaFicheiroINSS(FichINSS._PKFicheiroINSS, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        PreencheINSS(cmbAno.SelectedValue, cmbMes.SelectedValue)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Popup save callback. For an edit it removes the DTO of the grid's current row and appends
    ''' the returned one, so an edited line moves to the end of the collection. A new line is simply
    ''' appended. The grid and name filter are then fully rebuilt.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(ByVal NovoRegisto As Boolean, ByVal L As DTOLinhaFicheiroINSS)


        If Not NovoRegisto Then
            'apaga a linha da coleccao
            Dim FicheiroINSSDeleted As DTOLinhaFicheiroINSS = DirectCast(DGFicheirosINSS.CurrentRow.Tag, DTOLinhaFicheiroINSS)
            FichINSS._FicheiroINSSValores.Remove(FicheiroINSSDeleted)

        End If

        'grava
        FichINSS._FicheiroINSSValores.Add(L)

        PreencheGridFicheiro()

    End Sub

    ''' <summary>
    ''' Opens the selected line in the popup for editing. When the period is blocked the popup is
    ''' locked first, so it shows the data read-only.
    ''' </summary>
    Private Sub DGFicheirosSS_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFicheirosINSS.CellDoubleClick

        If DGFicheirosINSS.CurrentRow IsNot Nothing Then

            'abre uma janela popup com os dados
            Dim LinhaGrid As DataGridViewRow = DGFicheirosINSS.CurrentRow

            'linha seleccionada
            Dim FicheiroINSSSelected As DTOLinhaFicheiroINSS = DirectCast(LinhaGrid.Tag, DTOLinhaFicheiroINSS)

            'visualiza o registo na popup
            Dim popUpNewLine As New JINSS_Angola()

            If BloquearJanela Then
                popUpNewLine.BloquearDados()

            End If

            AddHandler popUpNewLine.GravouDados, AddressOf GravouJanelaFicheiro
            popUpNewLine.PopulateForm(FicheiroINSSSelected, FichINSS._PKFicheiroINSS)
            popUpNewLine.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Requires a selected row and a Yes confirmation before ApagaRegisto runs.
    ''' </summary>
    Private Sub btApagarFicheiroINSS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btApagarFicheiroINSS.Click

        If DGFicheirosINSS.CurrentRow Is Nothing Then
            'se nao existir linha selecionada
            MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
        Else
            Dim msgy As New MyYesOrNoMessageBox() With {.TituloMensagem = "Apagar Registo", .ConteudoMensagem = "Apagar o registo selecionado?"}
            AddHandler msgy.BotaoSimClicked, AddressOf ApagaRegisto
            msgy.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Deletes in three places in order: on the server by line key, in the in-memory collection,
    ''' and in the grid. It then rebuilds the grid, which also clears any name filter.
    ''' </summary>
    Private Sub ApagaRegisto()

        Me.Cursor = Cursors.WaitCursor

        Dim LinhaGrid As DataGridViewRow = DGFicheirosINSS.CurrentRow

        Dim FicheiroINSSDeleted As DTOLinhaFicheiroINSS = DirectCast(LinhaGrid.Tag, DTOLinhaFicheiroINSS)

        'delete no sistema
        sINSS.ApagaLinhaFicheiroINSS(FicheiroINSSDeleted._PKLinhaFicheiroINSS, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        'apaga a linha da coleccao
        FichINSS._FicheiroINSSValores.Remove(FicheiroINSSDeleted)

        'apaga a linha do grid
        DGFicheirosINSS.Rows.Remove(DGFicheirosINSS.CurrentRow)

        'preenchae o Grid
        PreencheGridFicheiro()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Generation requires a selected period, at least one grid row, a saved file and a non-blank
    ''' entity NISS. Each failure shows a message and stops.
    ''' </summary>
    Private Sub btGerarFicheiro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGerarFicheiro.Click

        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or DGFicheirosINSS.Rows.Count() = 0 Then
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

        ' If the typed NISS differs from the one loaded, it is saved on the server before
        ' validation. The in-memory FichINSS keeps the old value.
        If Trim(txtINSS.Text) <> FichINSS._NISSEntidade Then
            sINSS.UpdateNissEntidade(FichINSS._PKFicheiroINSS, txtINSS.Text, UserHelper.LogUtilizadorIP)

        End If

        '************************* VALIDACAO ANTES DE CRIAR O FICHEIRO

        'tabela para listar os erros possiveis de acontecer na criacao do ficheiro INSS
        Dim DTErrosINSS As New DataTable

        DTErrosINSS.Columns.Add("Tipo", GetType(String))
        DTErrosINSS.Columns.Add("Processo", GetType(Integer))
        DTErrosINSS.Columns.Add("Nome", GetType(String))
        DTErrosINSS.Columns.Add("Observacoes", GetType(String))

        DTErrosINSS.AcceptChanges()

        'ver se existe algum beneficiario sem numero de INSS ou com o numero 0
        For Each RegisItens As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores

            If Trim(RegisItens._NumeroINSS) = "" Or RegisItens._NumeroINSS = "0" Then
                'ficheiro com beneficiario sem codigo INSS 
                DTErrosINSS.Rows.Add("Beneficiários sem Nº INSS", RegisItens._NumeroProcesso, RegisItens._NomeBeneficiario, "")
            End If
        Next

        'ver se existe algum beneficiario com  numero de INSS repetido
        Dim ListaTipoRemun As List(Of String) = FichINSS._FicheiroINSSValores.Distinct(Of String)(Function(x) x._NumeroINSS).ToList

        For i = 0 To ListaTipoRemun.Count - 1

            Dim ListaBenefic As New List(Of String)

            'para cada item da tabela verifica os valores possiveis de ocorrer
            For Each RegisItens As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores.Where(Function(x) x._NumeroINSS = ListaTipoRemun(i))
                'para cada beneficiario verifica o numero do processo e o nome
                Dim itemBenef As String = RegisItens._NumeroProcesso & "#" & RegisItens._NomeBeneficiario
                If Not ListaBenefic.Contains(itemBenef) Then
                    ListaBenefic.Add(itemBenef)
                End If
            Next
            ' Example: NISS "123" on lines for process 5 name A and process 7 name B gives two
            ' keys, so two error rows are added. Two lines for the same process and name give one
            ' key and no error.
            If ListaBenefic.Count > 1 Then

                For j = 0 To ListaBenefic.Count - 1
                    ' Splits the key back on "#". A name that itself contains "#" would be cut at
                    ' that point.
                    Dim dadosbenef() As String = Split(ListaBenefic(j), "#")
                    'neste caso ha beneficiarios com o mesmo numero de INSS
                    DTErrosINSS.Rows.Add("Beneficiários com Nº INSS Repetido", dadosbenef(0), dadosbenef(1), ListaTipoRemun(i))
                Next
            End If
        Next

        ' Any error stops generation and sends the PDF error report instead; the file is produced
        ' only when both checks pass.
        If DTErrosINSS.Rows.Count <> 0 Then
            'imprime o relatorio com as entradas em erro
            ImprimeRelatorioErros(DTErrosINSS)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        '******************************** GERAR O FICHEIRO        

        'Cria Ficheiro
        GeraFicheiro()

    End Sub

    ''' <summary>
    ''' Filters the grid by the chosen process number when it differs from the last handled value in
    ''' Tag.
    ''' </summary>
    Private Sub cmbNome_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNome.SelectedValueChanged

        If Not Inicio AndAlso cmbNome.SelectedItem IsNot Nothing AndAlso CInt(cmbNome.Tag) <> CInt(cmbNome.SelectedValue) Then
            cmbNome.Tag = cmbNome.SelectedValue
            PreencheGridFicheiro(CInt(cmbNome.SelectedValue))
        End If

    End Sub

    ''' <summary>
    ''' Fills the Crystal error report from the table. Header formula values are wrapped in single
    ''' quotes because Crystal formulas need string literals. The PDF is streamed to the browser.
    ''' </summary>
    Private Sub ImprimeRelatorioErros(ByVal DT As DataTable)

        Using report As New PE070_Relatorio_ErrosFicheiroSS()

            report.Database.Tables(0).SetDataSource(DT)

            'campos do cabecalho 
            report.DataDefinition.FormulaFields("AnoCivil").Text = "'" & cmbAno.GetItemText(cmbAno.SelectedItem) & "'"
            report.DataDefinition.FormulaFields("Mes").Text = "'" & cmbMes.GetItemText(cmbMes.SelectedItem) & "'"
            report.DataDefinition.FormulaFields("Titulo").Text = "'RELATÓRIO DE ERROS NA GERAÇÃO DO FICHEIRO INSS'"

            report.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE070" & "'"
            report.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            report.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            report.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            report.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            Dim rptStream As System.IO.Stream = report.ExportToStream(ToCrystalFormat(DownloadContentType.PDF))

            'send file to client
            SendFile(rptStream, "ErrosFicheiroINSS.pdf", DownloadContentType.PDF)

        End Using

    End Sub

    ''' <summary>
    ''' Clears grid, log and totals but leaves FichINSS and the combos untouched.
    ''' </summary>
    Private Sub LimpaRegistos()

        dgFicheirosINSS.Clear()

        lbLog.Text = ""

        txtTotalRemuneracao.Text = "0,00"
        txtTotalDesconto.Text = "0,00"
        txtTotalEntidade.Text = "0,00"

    End Sub

    ''' <summary>
    ''' Cria o ficheiro INSS
    ''' </summary>
    Private Sub GeraFicheiro()

        Dim AnoCivil As String = cmbAno.GetItemText(cmbAno.SelectedItem)
        Dim IDMes As Integer = cmbMes.SelectedValue
        Dim MesDescr As String = cmbMes.GetItemText(cmbMes.SelectedItem)
        Dim NomeFich As String = ""
        Dim DirectoriaInicial As String = ""

        'Criar Directoria
        DirectoriaInicial = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        VerificaExisteDirectoriaECria(DirectoriaInicial)

        'Criar Directoria
        DirectoriaInicial = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\INSS"
        VerificaExisteDirectoriaECria(DirectoriaInicial)


        'Criar Directoria
        DirectoriaInicial = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\" & "INSS\" & MesDescr & "-" & AnoCivil & ""
        VerificaExisteDirectoriaECria(DirectoriaInicial)

        'nome do ficheiro
        Dim MesNome As Integer = IDMes
        ' Month IDs above 12 are additional months and are mapped to their ordinary month number
        ' for the file name.
        If MesNome > 12 Then
            MesNome = UtilVencimentosService.GetMesNormalDoMesAdicional(IDMes)
        End If

        ' Zero-pads to two digits, so month 3 gives "03" and month 11 gives "11". The name is NISS
        ' + month + year + ".txt".
        Dim MesNum As String = If(MesNome < 10, "0", "") & MesNome
        Dim Ano As String = AnoCivil
        Dim AnoMes As String = Ano & MesNum ''ANO + MES ex: 200809

        NomeFich = txtINSS.Text & MesNum & Ano & ".txt"

        Dim BaseFich As String = Path.GetFullPath(DirectoriaInicial).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' The name contains the user-typed NISS. It is rejected if it has characters invalid in
        ' file names, or if the resolved full path leaves the month folder.
        If NomeFich.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Gerar Ficheiro para INSS", "Nº de NISS da Entidade inválido")
            Exit Sub
        End If
        Dim CaminhoFich As String = Path.GetFullPath(Path.Combine(DirectoriaInicial, NomeFich))
        If Not CaminhoFich.StartsWith(BaseFich, StringComparison.OrdinalIgnoreCase) Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Gerar Ficheiro para INSS", "Nº de NISS da Entidade inválido")
            Exit Sub
        End If

        'apaga o conteudo para o ficheiro
        If System.IO.File.Exists(CaminhoFich) Then
            System.IO.File.Delete(CaminhoFich)
        End If
        'cria o ficheiro
        Dim cabec As StringBuilder = sINSS.CriaFicheiroExportacaoINSS(FichINSS._FicheiroINSSValores)

        System.IO.File.WriteAllText(CaminhoFich, cabec.ToString(), System.Text.Encoding.UTF8)

        'send file to client
        SendFile(CaminhoFich, NomeFich, DownloadContentType.TextPlain)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Inovar program users get a full profile (view, edit and create set, delete cleared). Others
    ''' get the profile whose menu group and submenu match Grupo and NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()

        'define acesso
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", 1, 1, 1, 0)

        Else
            'carrega dados do perfil configurado pelo utilizador para o separador e sua acção
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            'define acesso
            btGerarFicheiro.Visible = confp.PCriar
            btRecalcular.Visible = confp.PCriar OrElse confp.PEditar

        End If

    End Sub

    ''' <summary>
    ''' Exports every line of the loaded file, ignoring the name filter and without the " (M)"
    ''' marker, as an .xls download named INPS for Cabo Verde schools and INSS otherwise.
    ''' </summary>
    Private Sub btExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExcel.Click
        If FichINSS Is Nothing OrElse cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then
            MostraMessageBox("Excel", "Não é possível exportar.")
            Exit Sub
        End If
        'cria tabela em memoria
        Me.Cursor = Cursors.WaitCursor
        'Criar tabela
        Dim DT As New DataTable
        DT.Columns.Add("Número Beneficiário", GetType(String))
        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("Categoria Profissional", GetType(String))
        DT.Columns.Add("Remuneração", GetType(Double))
        DT.Columns.Add("Desconto", GetType(Double))
        DT.Columns.Add("Entidade", GetType(Double))
        DT.AcceptChanges()

        For Each L As DTOLinhaFicheiroINSS In FichINSS._FicheiroINSSValores
            DT.Rows.Add(L._NumeroINSS, L._NomeBeneficiario, L._CategoriaProfissional, L._ValorRemuneracao, L._ValorDescontoFuncionario, L._ValorDescontoEntidade)
        Next
        Dim NomeExcel As String = "INSS.xls"
        If UserHelper.EscolaPortuguesaCaboVerde Then
            NomeExcel = "INPS.xls"
        End If
        'send file
        SendFile(DT.ExportToNewByteArrayExcel(), NomeExcel, DownloadContentType.MSExcel)
        Me.Cursor = Cursors.Default
    End Sub

End Class
