' Loads, shows, edits and exports a school's monthly bank payment file for salaries, with lines in
' EURO and in the school's other currency. PopulateForm fills the year and month combos, and the
' month change it triggers calls PreencheVencimentos. That method decides whether the window is
' locked, loads FichBanco from the bank service, and fills the grid and totals. Each grid row
' keeps its line object in Tag, and edits, deletions, searches and exports all work on FichBanco's
' line list and then redraw the grid. The Inicio flag and each combo's Tag stop or de-duplicate
' selection events while combos are filled from code.
Imports Gizmox.WebGUI.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Pessoal.Utils
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.GLOBAL_
Imports InovarServices.CrystalReportsExtensions
Imports System.Drawing

Imports InovarServices.Pessoal
Imports InovarServices
Imports InovarMais.Core.Extensions

''' <summary>
''' Access profile lookup uses the Grupo and NomeDescritivo pair below, so both strings must match
''' the menu entries in the users' access profiles.
''' </summary>
Public Class MenuBancoAngola
    Inherits UserControlBase
    Implements IConfigureAccess
    Public ReadOnly Property Grupo() As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property


    Public ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Banco"
        End Get
    End Property

#Region "Properties"
    ''' <summary>
    ''' Raised from a grid click with the clicked line's _FKPessoal, so a host can follow the
    ''' selected employee.
    ''' </summary>
    Public Event PessoalSelecionadoChanged(ByVal IDFuncionario As Integer)
    Dim ServicoUtilVenc As New UtilVencimentosService
    Dim sBancoVenc As New BancoAngolaService
    Dim sBanco As New BancosService
    Dim sExportacao As New ExportacoesService
    ''' <summary>
    ''' Stays Nothing until the first month is loaded; PopulateForm checks it to run its setup only
    ''' once.
    ''' </summary>
    Dim FichBanco As DTOFicheiroBancoMultiMoeda = Nothing
    ''' <summary>
    ''' Default access settings built from this control's own group and name; DefineAcesso replaces
    ''' it before any permission is read.
    ''' </summary>
    Dim confp As New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
    Dim dirtyWarning As New WarningOnDirty()
    ''' <summary>
    ''' Set in PreencheVencimentos; it is passed to the bank service when loading and makes the edit
    ''' dialog read-only.
    ''' </summary>
    Dim BloquearJanela As Boolean = False
    ''' <summary>
    ''' While True, the three combo handlers return at once, so filling or selecting values from
    ''' code loads nothing.
    ''' </summary>
    Dim Inicio As Boolean = True
    Dim AnoActivo As Integer = 0
    Dim MesActivo As Integer = 0
#End Region
    ''' <summary>
    ''' The order of steps matters: the year is selected while Inicio is True so its handler ignores
    ''' it, then Inicio goes False before the month is set, so the month handler fires and loads the
    ''' file.
    ''' </summary>
    Public Sub PopulateForm()
        If FichBanco IsNot Nothing Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        ' Warnings are off during setup so the values set from code do not count as unsaved user
        ' edits.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        Label1.Text = "TOTAL (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
        DefineAcesso()
        'Ano activo
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        LimpaRegistos()

        PreencheComboAnos()
        Inicio = True
        ' The year combo's Tag stays -1000 here, so a later user pick of any year still differs
        ' from it and triggers a reload.
        cmbAno.SelectedValue = AnoActivo
        PreencheComboMeses(AnoActivo)
        ' PreencheComboMeses just set cmbMes.Tag to -1000, so the assignment below is seen as a
        ' change and reaches PreencheVencimentos.
        Inicio = False
        ' With no active month (0), the last month saved in a bank file for the active year is
        ' selected instead.
        If MesActivo = 0 Then
            cmbMes.SelectedValue = sBanco.DaUltimoMesGravadoFicheiroBanco(UserHelper.IDDaEscola, AnoActivo)
        Else
            cmbMes.SelectedValue = MesActivo
        End If
        ' Back on only after every value set from code is in place.
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Strips accents, appends ".DAT", removes commas and hyphens and swaps ç/Ç for c/C; "Banco
    ''' Sul-Norte, SA" becomes "Banco SulNorte SA.DAT".
    ''' </summary>
    Private Function DaNomeBancoParaFicheiro(ByVal Nome As String) As String
        DaNomeBancoParaFicheiro = Replace(Replace(Replace(Replace(UtilService.TiraAcentos(Nome) & ".DAT", ",", ""), "ç", "c"), "Ç", "C"), "-", "")
    End Function
    ''' <summary>
    ''' Builds an ID/Valor table where both columns hold the year, binds it, then clears the
    ''' selection.
    ''' </summary>
    Private Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        Dim LAnos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For i As Integer = 0 To LAnos.Count - 1
            dt.Rows.Add(LAnos(i), LAnos(i))
        Next
        dt.AcceptChanges()
        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        ' -1000 acts as the "last handled year" marker, and it matches no year in the list.
        cmbAno.Tag = -1000

    End Sub
    ''' <summary>
    ''' Rebinds the month combo from the service's month-number to month-name dictionary for the
    ''' given year.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        ' Tag is cleared first: while it is Nothing, cmbMes_SelectedValueChanged exits, so
        ' rebinding cannot load a file.
        cmbMes.Tag = Nothing
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        Dim LMeses As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)
        For Each chave As Integer In LMeses.Keys
            dt.Rows.Add(chave, LMeses(chave))
        Next
        dt.AcceptChanges()
        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    ''' <summary>
    ''' Three entries: "-99999" with text "--" (treated as no filter by PreencheGridFicheiro), EURO,
    ''' and the school's own currency code.
    ''' </summary>
    Private Sub PreencheComboMoeda()
        cmbMoeda.DataSource = Nothing
        cmbMoeda.Items.Clear()
        cmbMoeda.Tag = Nothing
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Valor", GetType(String))
        Dim LMeses As New Dictionary(Of String, String)
        dt.Rows.Add("-99999", "--")
        dt.Rows.Add("EURO", "€")
        dt.Rows.Add(UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.EscolaMultiMoedaSiglaMoeda)

        Gui.FillCombo(cmbMoeda, dt.DefaultView.ToTable, "Valor", "ID")
        ' Starts on the "--" entry, so every currency is shown after each load.
        cmbMoeda.SelectedValue = "-99999"
        cmbMoeda.Tag = -1000
    End Sub

    ''' <summary>
    ''' Publishes the chosen year and month to ReportingHelper, decides the lock, loads the file,
    ''' and fills the header fields, grid, log and currency combo.
    ''' </summary>
    Private Sub PreencheVencimentos(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        ReportingHelper.Reporting_Bancos_AnoSeleccionado = Ano
        ReportingHelper.Reporting_Bancos_MesSeleccionado = Mes
        ' Administrators, and in a process-managing school only the responsible user, get the lock
        ' state from the service's closed-month check. Read-only and query users are always
        ' locked, and so are other users in such schools.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta OrElse confp.SoLeitura Then
            BloquearJanela = True
            btIGCP.Visible = False
        ElseIf UserHelper.EscolaUsaGestaoProcessos And Not UserHelper.EscolaUsaGestaoProcessosVenc Then
            If UserHelper.EscolaGestProcVencFKResponsavel = UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
            Else
                BloquearJanela = True
            End If
        Else
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        End If
        ' A locked window still shows recalculate and delete to users whose profile grants edit or
        ' delete rights.
        btRecalcular.Visible = Not BloquearJanela OrElse confp.PEditar
        btApagarRegisto.Visible = Not BloquearJanela OrElse confp.PApagar
        FichBanco = sBancoVenc.GetFicheiroBanco(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.LogUtilizadorIP)

        txtReferenciaEscola.Text = FichBanco._ReferenciaEscola
        txtIban.Text = FichBanco._IBANEscola
        txtSwift.Text = FichBanco._SWIFTEscola
        ' _PKFicheiroBanco 0 means no file is saved yet for this month, so the transfer date
        ' defaults to today and the log line stays empty.
        If FichBanco._PKFicheiroBanco = 0 Then
            dtpDiaTransferencia.Value = Date.Now.Date
        Else
            dtpDiaTransferencia.Value = CDateMinha(FichBanco._DataTransferencia)
        End If
        PreencheGridFicheiro(True, FichBanco._ListaVencimentos)
        If FichBanco._PKFicheiroBanco = 0 Then
            lbLog.Text = ""
        Else
            Dim DataCriado As String = sBancoVenc.GetDataCriacaoFicheiroBanco(FichBanco._PKFicheiroBanco)
            Dim DataAlterado As String = sBancoVenc.GetUltimaDataAlteracaoFicheiroBanco(FichBanco._PKFicheiroBanco)
            lbLog.Text = "Criado em " & DataCriado & ", alterado em " & DataAlterado & ""
        End If
        ' The currency combo is refilled with Inicio set, so resetting it to "--" does not trigger
        ' a second redraw.
        Inicio = True
        PreencheComboMoeda()
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Redraws the grid from the given list, keeping only lines in the currency picked in cmbMoeda.
    ''' No selection, or "--", shows every line.
    ''' </summary>
    Private Sub PreencheGridFicheiro(ByVal PreencherTotais As Boolean, ByVal LinhasFich As List(Of DTOLinhaFicheiroBancoMultiMoeda))
        Me.Cursor = Cursors.WaitCursor
        Me.DGBancos.Clear()
        Dim MoedaSel As String = ""
        If cmbMoeda.SelectedItem IsNot Nothing Then
            MoedaSel = cmbMoeda.SelectedValue
            If MoedaSel = "-99999" Then MoedaSel = ""
        End If
        For Each linha As DTOLinhaFicheiroBancoMultiMoeda In LinhasFich
            If MoedaSel = "" OrElse linha._Moeda = MoedaSel Then
                Me.DGBancos.Rows.Add(linha._NumeroProcesso, linha._NomeFuncionario, linha._IBANFuncionario, linha._BICSWIFTFuncionario, linha._Moeda, linha._ValorReceber, " ")
                Dim tmp As DataGridViewRow = DGBancos.LastRow
                ' A red value marks a line whose stored amount differs from _ValorReceberAtual.
                If linha._ValorReceber <> linha._ValorReceberAtual Then
                    tmp.Cells(dgtValorReceber.Name).Style.ForeColor = Color.Red
                End If
                ' The line object in Tag is what the click, edit, delete, totals and Excel code
                ' read back; they never parse the cells.
                tmp.Tag = linha
            End If
        Next
        ' Search and currency filtering pass False, so the totals boxes keep the figures from the
        ' last full redraw.
        If PreencherTotais Then CalculaTotais()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums the rows now in the grid, not the whole file. EURO goes to one box and every other
    ''' currency to the second, so EURO 1200.50 + 300 and AKZ 80000 show 1500.50 and 80000.
    ''' </summary>
    Private Sub CalculaTotais()
        Dim ValorTotalEURO As Double = 0, ValorTotalMT As Double = 0
        For Each linhaGrid As DataGridViewRow In DGBancos.Rows
            Dim linha As DTOLinhaFicheiroBancoMultiMoeda = linhaGrid.Tag
            Select Case linha._Moeda
                Case "EURO"
                    ValorTotalEURO = ValorTotalEURO + linha._ValorReceber
                Case Else
                    ValorTotalMT = ValorTotalMT + linha._ValorReceber
            End Select
        Next
        txtTotalEuro.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(ValorTotalEURO, 2))
        txtTotalMT.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(ValorTotalMT, 2))
    End Sub

    ''' <summary>
    ''' Returns a Tipo/Processo/Nome/Observacoes table of bad bank data; an empty table means the
    ''' SEPA export may go on.
    ''' </summary>
    Private Function VerificaDadosFuncionarios() As DataTable
        Me.Cursor = Cursors.WaitCursor
        VerificaDadosFuncionarios = New DataTable
        VerificaDadosFuncionarios.Columns.Add("Tipo", GetType(String))
        VerificaDadosFuncionarios.Columns.Add("Processo", GetType(Integer))
        VerificaDadosFuncionarios.Columns.Add("Nome", GetType(String))
        VerificaDadosFuncionarios.Columns.Add("Observacoes", GetType(String))
        VerificaDadosFuncionarios.AcceptChanges()
        ' Only EURO lines whose IBAN starts with "PT50" are checked. Because of the ElseIf, a line
        ' gets at most one error row, and the IBAN length error wins over a blank BIC.
        For Each f In (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO" AndAlso x._IBANFuncionario.StartsWith("PT50"))
            If Len(f._IBANFuncionario) <> 25 Then
                VerificaDadosFuncionarios.Rows.Add("Funcionários/Docentes com IBAN inválido", f._NumeroProcesso, f._NomeFuncionario, f._IBANFuncionario)
            ElseIf Trim(f._BICSWIFTFuncionario) = "" Then
                VerificaDadosFuncionarios.Rows.Add("Funcionários/Docentes com BIC_SWIFT inválido", f._NumeroProcesso, f._NomeFuncionario, f._BICSWIFTFuncionario)
            End If
        Next
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Prints the error table in the PE073 report. Each formula value is wrapped in single quotes
    ''' so Crystal reads it as a string literal, and the report goes out as a PDF download.
    ''' </summary>
    Private Sub ImprimeRelatorioErros(ByVal DT As DataTable)
        Using crReport As New PE073_Relatorio_ErrosFicheiroBanco
            crReport.Database.Tables(0).SetDataSource(DT)
            crReport.DataDefinition.FormulaFields("AnoCivil").Text = "'" & cmbAno.GetItemText(cmbAno.SelectedItem) & "'"
            crReport.DataDefinition.FormulaFields("Mes").Text = "'" & cmbMes.GetItemText(cmbMes.SelectedItem) & "'"

            crReport.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'PE073'"
            crReport.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            crReport.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            crReport.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            crReport.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            SendFile(crReport.ExportToStream(DownloadContentType.Pdf.ToCrystalFormat()), "ErrosFicheiroBanco.pdf", DownloadContentType.Pdf)
        End Using
    End Sub
#Region "Eventos"
    ''' <summary>
    ''' Tag holds the last handled year; only a real change clears the grid and rebuilds the months.
    ''' No file loads until a month is then picked.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Inicio Then Exit Sub
        If cmbAno.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
            LimpaRegistos()
            cmbAno.Tag = cmbAno.SelectedValue
            cmbMes.SelectedItem = Nothing
            PreencheComboMeses(cmbAno.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Loads a file only when both combos have a selection, the month list is not being rebuilt
    ''' (Tag not Nothing) and the month differs from the last one handled.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio Then Exit Sub
        If cmbAno.SelectedItem Is Nothing Then Exit Sub
        If cmbMes.SelectedItem Is Nothing Then Exit Sub
        If cmbMes.Tag Is Nothing Then Exit Sub
        If CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
            LimpaRegistos()
            cmbMes.Tag = cmbMes.SelectedValue
            PreencheVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue)
        End If
    End Sub

    Private Sub DGBancos_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGBancos.CellClick
        ' Row index -1 is the header row, which carries no line object.
        If e.RowIndex = -1 Then Exit Sub
        Dim Vencimento As DTOLinhaFicheiroBancoMultiMoeda = DGBancos.Rows(e.RowIndex).Tag
        RaiseEvent PessoalSelecionadoChanged(Vencimento._FKPessoal)
    End Sub

    ''' <summary>
    ''' Opens the line editor for the current row, read-only when the window is locked;
    ''' GravouJanelaFicheiro gets the saved line back.
    ''' </summary>
    Private Sub DGBancos_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGBancos.CellDoubleClick
        If DGBancos.CurrentRow Is Nothing Then Exit Sub
        Dim Vencimento As DTOLinhaFicheiroBancoMultiMoeda = DGBancos.CurrentRow.Tag

        Dim jformF As New JVencBancoAngola
        If BloquearJanela Then jformF.BloquearDados()
        AddHandler jformF.GravouDados, AddressOf GravouJanelaFicheiro
        jformF.PopulateForm(Vencimento, FichBanco._PKFicheiroBanco)
        jformF.ShowDialog()
    End Sub

    ''' <summary>
    ''' The editor sends back a line. When it is an edit, the old object, found through the current
    ''' row's Tag, is removed first, so the edited line moves to the end of the list before the grid
    ''' is redrawn with totals.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(ByVal NovoRegisto As Boolean, ByVal L As DTOLinhaFicheiroBancoMultiMoeda)
        If Not NovoRegisto Then
            ' This depends on CurrentRow still being the row that was double-clicked when the
            ' dialog saves.
            Dim Linha As DTOLinhaFicheiroBancoMultiMoeda = DGBancos.CurrentRow.Tag
            FichBanco._ListaVencimentos.Remove(Linha)
        End If
        FichBanco._ListaVencimentos.Add(L)
        PreencheGridFicheiro(True, FichBanco._ListaVencimentos)
    End Sub

    ''' <summary>
    ''' Deletion only runs if the user confirms, through the BotaoSimClicked handler below.
    ''' </summary>
    Private Sub btApagarRegisto_Click(sender As Object, e As EventArgs) Handles btApagarRegisto.Click
        If DGBancos.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
            Exit Sub
        End If

        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Registo", .ConteudoMensagem = "Apagar o registo seleccionado?"}
        AddHandler msg.BotaoSimClicked, AddressOf ApagaRegisto

        msg.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the line in the database, tagged with a user name built from the caller's IP, then
    ''' removes it from FichBanco and redraws, so grid, list and totals stay in step.
    ''' </summary>
    Private Sub ApagaRegisto()
        Me.Cursor = Cursors.WaitCursor
        Dim LinhaFicheiro As DTOLinhaFicheiroBancoMultiMoeda = DGBancos.CurrentRow.Tag
        sBancoVenc.DeleteLinhaFicheiroBanco(LinhaFicheiro._PKLinhaFicheiro, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        FichBanco._ListaVencimentos.Remove(LinhaFicheiro)
        DGBancos.Rows.Remove(DGBancos.CurrentRow)
        PreencheGridFicheiro(True, FichBanco._ListaVencimentos)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Recalculation needs a year, a month and a loaded file, and it discards saved edits, so it
    ''' asks for confirmation first.
    ''' </summary>
    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichBanco Is Nothing Then
            MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If
        Dim Msg As String = "Recalcular Ficheiro?" & vbCrLf & vbCrLf & " - Ao recalcular irá eliminar os dados já gravados"

        Dim msg1 As New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular", .ConteudoMensagem = Msg}
        AddHandler msg1.BotaoSimClicked, AddressOf RecalculaValores

        msg1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the saved bank file, then reloads the month. PreencheVencimentos asks the service
    ''' for the file again and replaces FichBanco.
    ''' </summary>
    Private Sub RecalculaValores()
        Me.Cursor = Cursors.WaitCursor
        sBancoVenc.DeleteFicheiroBanco(FichBanco._PKFicheiroBanco, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        PreencheVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes one SEPA XML for all EURO lines and checks it against the pain.001.001.03 XSD in
    ''' SEPA_Util. A month shown as "Março" gives a name starting "SEPAMarco", followed by the year.
    ''' </summary>
    Private Sub GeraFicheiroSEPA(ByVal AnoVencimento As Integer, ByVal MesVencimento As Integer, ByVal Caminho As String, ByVal DescrBancoEscola As String, ByVal DataRD As Date, ByVal IBANEscola As String,
                                 ByVal SWIFTEscola As String, ByVal CodigoDGT As String, ByVal NumeroFicheiroDGT As String, ByVal NIFEscola As String, ByVal Urgente As Boolean)
        Dim NomeFicheiro As String = "SEPA" & cmbMes.GetItemText(cmbMes.SelectedItem).StripAccents() & cmbAno.SelectedValue & ".xml"
        Dim CaminhoFich As String = Caminho & "\" & NomeFicheiro
        Dim CaminhoFichXsd As String = GetPhysicalWebPath(Me) & "SEPA_Util\" & "pain.001.001.03.xsd"
        Dim ResultadoValidacao As String = ""
        'Exportação para SEPAXML!
        ResultadoValidacao = sExportacao.BuildXml_SEPA_DGT_Angola(AnoVencimento, MesVencimento, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO").ToList, CaminhoFich, CaminhoFichXsd, CodigoDGT, NumeroFicheiroDGT, 1, "")
        ' A non-empty validation result means errors: they are shown and the file is deleted, so
        ' nothing is saved or downloaded.
        If Trim(ResultadoValidacao) <> "" Then
            OpenPopupErrosProgressBar(ResultadoValidacao, "ERROS")
            If Dir(CaminhoFich) <> "" Then Kill(CaminhoFich)
        Else

            ' Only a valid file records its DGT number and the generation log entry before the
            ' download.
            sBanco.SaveNumeroFicheiroDGT(UserHelper.IDDaEscola, AnoVencimento, MesVencimento, {NumeroFicheiroDGT}.ToList, UserHelper.LogUtilizadorIP)
            sBancoVenc.SaveRegistoGerouFicheiroBanco("Ficheiro SEPA", FichBanco, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
            SendFile(CaminhoFich, NomeFicheiro, DownloadContentType.Zip)
        End If
    End Sub
    ''' <summary>
    ''' Splits the lines into several SEPA files, each totalling at most the transfer limit, writes
    ''' each into a TMP_Ficheiros folder, zips the folder as Bancos.Zip and sends it.
    ''' </summary>
    Private Sub GeraFicheiroSEPA_Partido(ByVal Caminho As String, ByVal DescrBancoEscola As String, ByVal DataRD As Date, ByVal IBANEscola As String,
                                 ByVal SWIFTEscola As String, ByVal CodigoDGT As String, ByVal NumeroFicheiroDGT As String, ByVal NIFEscola As String, ByVal Urgente As Boolean, ByVal ApagaPastaTemporaria As Boolean,
                                         ByVal LdtoVencimentos As List(Of DTOLinhaFicheiroBancoMultiMoeda))
        Dim NumeroFicheiro As Integer = 1
        Dim AcumuladorValorMax As Double = 0
        Dim ValorAEnviar As Double = 0

        Dim CaminhoFichXsd As String = GetPhysicalWebPath(Me) & "SEPA_Util\" & "pain.001.001.03.xsd"
        Dim Caminhochamado As String = Caminho
        'Exportação para SE PA XML
        Dim LSepaXmls As New Dictionary(Of Integer, List(Of DTOLinhaFicheiroBancoMultiMoeda))
        Dim CaminhoFich As String = Caminhochamado & "\" & "TMP_Ficheiros"
        ' Old files are cleared so they don't end up in the new zip; errors while clearing are
        ' ignored.
        If (ApagaPastaTemporaria) Then
            Try
                Dim files = System.IO.Directory.GetFiles(CaminhoFich)
                For Each f In files
                    System.IO.File.Delete(f)
                Next
            Catch ex As System.Exception
            End Try
        End If


        VerificaExisteDirectoriaECria(CaminhoFich)
        Dim ValormaximoTransf As Double = 500000
        ' This limit must match the threshold in EnviarFicheiroDGT_SEPA that decides whether
        ' splitting is needed.
        If NIFEscola = "600021793" Then ValormaximoTransf = 240000
        Dim ldtoBancoParcial As New List(Of DTOLinhaFicheiroBancoMultiMoeda)
        ' Greedy split in list order on amounts rounded to 2 decimals. With a 500000 limit,
        ' amounts 300000, 150000 and 100000 give running totals 300000 and 450000 in file 1, and
        ' then 550000 starts file 2 with 100000.
        For Each LBanco As DTOLinhaFicheiroBancoMultiMoeda In LdtoVencimentos
            ValorAEnviar = Math.Round(LBanco._ValorReceber, 2)
            AcumuladorValorMax += ValorAEnviar
            If AcumuladorValorMax <= ValormaximoTransf Then
                ldtoBancoParcial.Add(LBanco)
                If Not LSepaXmls.ContainsKey(NumeroFicheiro) Then
                    ' A copy of the partial list is stored, so the Clear when a new file starts
                    ' does not empty lists already saved in the dictionary.
                    LSepaXmls.Add(NumeroFicheiro, New List(Of DTOLinhaFicheiroBancoMultiMoeda)(ldtoBancoParcial))
                Else
                    LSepaXmls(NumeroFicheiro) = New List(Of DTOLinhaFicheiroBancoMultiMoeda)(ldtoBancoParcial)
                End If
            Else
                ' The running total restarts at the amount of the line that opened the new file.
                AcumuladorValorMax = ValorAEnviar
                NumeroFicheiro = NumeroFicheiro + 1
                ldtoBancoParcial.Clear()
                ldtoBancoParcial.Add(LBanco)
                LSepaXmls.Add(NumeroFicheiro, New List(Of DTOLinhaFicheiroBancoMultiMoeda)(ldtoBancoParcial))
            End If
        Next
        'cria lista de ficheiros
        Dim lNumeroFich As List(Of String) = {NumeroFicheiroDGT}.ToList
        'exportacao em si para Banco!
        Dim Seq = 1
        For Each ficheiron As Integer In LSepaXmls.Keys
            ' The file number is put in front of the name, so files 1 and 2 don't overwrite each
            ' other in the folder.
            Dim NomeFicheiro As String = "" & ficheiron & "" & "SEPA" & cmbMes.GetItemText(cmbMes.SelectedItem).StripAccents() & cmbAno.SelectedValue & ".xml"
            Dim CaminhoFich1 As String = CaminhoFich & "\" & NomeFicheiro
            Dim ResultadoValidacao As String = ""
            ResultadoValidacao = sExportacao.BuildXml_SEPA_DGT_Angola(cmbAno.SelectedValue, cmbMes.SelectedValue, DescrBancoEscola, IBANEscola, SWIFTEscola, DataRD, LSepaXmls(ficheiron), CaminhoFich1, CaminhoFichXsd, CodigoDGT, NumeroFicheiroDGT, Seq, "")
            ' Every file except the last fetches the next DGT number for the following file, so
            ' three files give three numbers in lNumeroFich, one for each.
            If Seq < LSepaXmls.Count Then
                NumeroFicheiroDGT = sBanco.GetProximoNumeroFicheiroDGT(NumeroFicheiroDGT, cmbMes.SelectedValue)
                lNumeroFich.Add(NumeroFicheiroDGT)
            End If
            Seq = Seq + 1
            ' The first file that fails validation is deleted and the method stops, so no zip is
            ' made and no DGT number is saved.
            If Trim(ResultadoValidacao) <> "" Then
                OpenPopupErrosProgressBar(ResultadoValidacao, "ERROS")
                If Dir(CaminhoFich1) <> "" Then Kill(CaminhoFich1)
                Exit Sub
            End If
        Next
        Dim fz As New ICSharpCode.SharpZipLib.Zip.FastZip
        Dim FIChZip As String = "Bancos.Zip"
        ' Removing "TMP_Ficheiros" from the path puts the zip in the folder given by Caminho,
        ' which is where the download below reads it.
        Dim ficheiroZip As String = Replace(CaminhoFich, "TMP_Ficheiros", "") & "\" & FIChZip
        ' An earlier Bancos.Zip is removed before the new one is built.
        IO.File.Delete(ficheiroZip)
        ' Recursive with an empty filter, so every file in the temporary folder goes into the zip.
        fz.CreateZip(ficheiroZip, CaminhoFich, True, "")
        If lNumeroFich.Count > 0 Then sBanco.SaveNumeroFicheiroDGT(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, lNumeroFich, UserHelper.LogUtilizadorIP)
        sBancoVenc.SaveRegistoGerouFicheiroBanco("Ficheiro SEPA", FichBanco, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        SendFile(Caminho & "\" & FIChZip, FIChZip, DownloadContentType.Zip)
    End Sub

    ''' <summary>
    ''' Resets the grid, log and totals; the totals use a comma as decimal separator, like the
    ''' formatted totals.
    ''' </summary>
    Private Sub LimpaRegistos()
        DGBancos.Clear()
        lbLog.Text = ""
        txtTotalEuro.Text = "0,00"
        txtTotalMT.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Enter runs the search. Empty text restores the full list with totals. Numeric text matches
    ''' the process number exactly, so "123" finds process 123 only. Other text is a
    ''' case-insensitive substring of the name.
    ''' </summary>
    Private Sub txtProcuraNome_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcuraNome.EnterKeyDown
        If FichBanco Is Nothing Then Exit Sub
        If Trim(txtProcuraNome.Text) = "" Then
            PreencheGridFicheiro(True, FichBanco._ListaVencimentos)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim LResult As New List(Of DTOLinhaFicheiroBancoMultiMoeda)
        For Each d As DTOLinhaFicheiroBancoMultiMoeda In FichBanco._ListaVencimentos
            If IsNumeric(txtProcuraNome.Text) Then
                If d._NumeroProcesso = CInt(txtProcuraNome.Text) Then LResult.Add(d)
            Else
                If UCase(d._NomeFuncionario).Contains(UCase(txtProcuraNome.Text)) Then LResult.Add(d)
            End If
        Next
        ' Matches still pass the currency filter in PreencheGridFicheiro, and the totals are left
        ' unchanged.
        PreencheGridFicheiro(False, LResult)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Program-level users get a full-access profile. Other users get the profile matching this
    ''' menu's group and name, and its create right decides whether the IGCP export button shows.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            btIGCP.Visible = confp.PCriar
        End If
    End Sub
#End Region

    Private Sub MenuBanco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Edits inside GroupBox1 will raise the unsaved-changes warning once PopulateForm turns
        ' warnings on.
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {GroupBox1})

    End Sub


    ''' <summary>
    ''' Refilters the grid by currency; Tag (-1000 at first, then the last code) is compared as text
    ''' so a repeat selection is ignored.
    ''' </summary>
    Private Sub cmbMoeda_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMoeda.SelectedValueChanged
        If Inicio Then Exit Sub
        If cmbMoeda.SelectedItem Is Nothing Then Exit Sub
        If FichBanco Is Nothing Then Exit Sub
        If cmbMoeda.Tag Is Nothing Then Exit Sub
        If CStr(cmbMoeda.Tag) <> CStr(cmbMoeda.SelectedValue) Then
            cmbMoeda.Tag = cmbMoeda.SelectedValue
            PreencheGridFicheiro(False, FichBanco._ListaVencimentos)
        End If
    End Sub

    ''' <summary>
    ''' Exports what the grid shows, so the search and currency filters apply, and adds the NIF from
    ''' each row's line object.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        If DGBancos.Rows.Count = 0 Then
            MostraMessageBox("Validação", "Não existem registos")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable
        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("NIF", GetType(String))
        dt.Columns.Add("IBAN", GetType(String))
        dt.Columns.Add("BIC_SWIFT", GetType(String))
        dt.Columns.Add("Moeda", GetType(String))
        dt.Columns.Add("Valor_Receber", GetType(String))
        dt.AcceptChanges()
        For Each dr As DataGridViewRow In DGBancos.Rows
            Dim linha As DTOLinhaFicheiroBancoMultiMoeda = dr.Tag
            dt.Rows.Add(linha._NumeroProcesso, linha._NomeFuncionario, linha._NIFFuncionario, linha._IBANFuncionario, linha._BICSWIFTFuncionario, linha._Moeda, linha._ValorReceber)
            dt.AcceptChanges()
        Next
        Me.Cursor = Cursors.Default
        SendFile(dt.ExportToNewByteArrayExcel(), "FicheiroBanco_" & cmbMes.GetItemText(cmbMes.SelectedItem) & ".xls", DownloadContentType.Excel)
    End Sub

    ''' <summary>
    ''' Collects every header problem into one message. The school IBAN must have at least 25
    ''' characters after trimming.
    ''' </summary>
    Private Sub btIGCP_Click(sender As Object, e As EventArgs) Handles btIGCP.Click
        Dim Msg As String = ""
        If cmbAno.SelectedItem Is Nothing Then Msg = "Ano inválido"
        If cmbMes.SelectedItem Is Nothing Then Msg = Msg & vbCrLf & "Mês inválido"
        If Trim(txtReferenciaEscola.Text) = "" Then Msg = Msg & vbCrLf & "Não indicou a Referência da Escola"
        If Len(Trim(txtIban.Text)) < 25 Then Msg = Msg & vbCrLf & "IBAN da Escola inválido"

        If Trim(Msg) <> "" Then
            MostraMessageBox("Validação de Dados", Msg)
            Exit Sub
        End If
        'Verificar Dados dos Pessoals!
        Dim DTErros As DataTable = VerificaDadosFuncionarios()
        If DTErros.Rows.Count <> 0 Then
            ImprimeRelatorioErros(DTErros)
            Exit Sub
        End If
        'Faz Janela para pedir dados sobre IGCP
        Dim jform As New JFicheiroDGT
        jform.Ficheiro = New DTOFicheiroBanco(0, 1, cmbAno.SelectedValue, cmbMes.SelectedValue, "", "", "", "", "", Nothing)
        jform.listaFF = Nothing
        ' Builds the transfer date as yyyymmdd with zero padding, so day 5 of month 3 gives the
        ' year followed by "0305".
        Dim DATASTR As String = dtpDiaTransferencia.Value.Year & If(dtpDiaTransferencia.Value.Month < 10, "0", "") & dtpDiaTransferencia.Value.Month & If(dtpDiaTransferencia.Value.Day < 10, "0", "") & dtpDiaTransferencia.Value.Day
        jform.DataBanco = DATASTR
        ' The dialog hands back the DGT code and file number through EnvioSEPA, which starts the
        ' export below.
        AddHandler jform.EnvioSEPA, AddressOf EnviarFicheiroDGT_SEPA
        jform.PopulateForm()
        jform.ShowDialog()
    End Sub

    ''' <summary>
    ''' Saves the file header first, then creates each level of FICHEIROS
    ''' VENCIMENTOS\BANCO\&lt;month&gt;-&lt;year&gt;\Ficheiro_IGCP under the web root, since each
    ''' folder must exist before the next.
    ''' </summary>
    Private Sub EnviarFicheiroDGT_SEPA(ByVal CodigoDGT As String, ByVal NumeroFicheiro As String)
        Dim sbErrosValidacaoXML As New System.Text.StringBuilder
        Dim Caminho As String = ""
        Dim NomeFicheiro As String = "Ficheiro_IGCP"
        ' The year comes from the combo text, which holds the same year as the value.
        Dim AnoVencimento As Integer = CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
        Dim MesVencimento As Integer = cmbMes.SelectedValue
        Dim MesVencimentoStr As String = cmbMes.GetItemText(cmbMes.SelectedItem)

        Me.Cursor = Cursors.WaitCursor
        'Grava no historico que foi gerado ficheiro banco
        sBancoVenc.SaveRegistoFicheiroBanco(FichBanco._PKFicheiroBanco, UserHelper.IDDaEscola, cmbAno.GetItemText(cmbAno.SelectedItem), cmbMes.SelectedValue, txtReferenciaEscola.Text, txtIban.Text, txtSwift.Text, dtpDiaTransferencia.Value.Date, UserHelper.LogUtilizadorIP)

        Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        VerificaExisteDirectoriaECria(Caminho)
        Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\" & "BANCO"
        VerificaExisteDirectoriaECria(Caminho)
        Caminho = GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\" & "BANCO" & "\" & MesVencimentoStr & "-" & AnoVencimento & ""
        VerificaExisteDirectoriaECria(Caminho)
        Caminho = Caminho & "\" & NomeFicheiro
        VerificaExisteDirectoriaECria(Caminho)
        Me.Cursor = Cursors.Default
        ' Both export paths get only the EURO lines; lines in other currencies go to the BIR
        ' spreadsheet.
        Dim LFiltrada As List(Of DTOLinhaFicheiroBancoMultiMoeda) = (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO").ToList
        ' A EURO total above the school's per-file limit takes the split path, which applies that
        ' limit. Otherwise one SEPA file is written and its single DGT number is saved once valid.
        If (From x In LFiltrada Select x._ValorReceber).Sum() > If(UserHelper.EscolaNIFEscola = "600021793", 240000, 500000) Then
            GeraFicheiroSEPA_Partido(Caminho, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, CodigoDGT, NumeroFicheiro, UserHelper.EscolaNIFEscola, False, True, LFiltrada)

        Else
            GeraFicheiroSEPA(AnoVencimento, MesVencimento, Caminho, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, CodigoDGT, NumeroFicheiro, UserHelper.EscolaNIFEscola, False)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds an .xlsx for lines not in EURO. The name is "SAL " + year + two-digit month, so month
    ''' 3 gives "SAL " followed by the year and "03".
    ''' </summary>
    Private Sub btFicheiroBIR_Click(sender As Object, e As EventArgs) Handles btFicheiroBIR.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichBanco Is Nothing Then
            MostraMessageBox("Validação", "Não é possível gerar o ficheiro.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Every line in this sheet is labelled with this currency code, whatever its own _Moeda
        ' value is.
        Dim MoedaBanco As String = "AKZ"
        Dim MesStr As String = If(CInt(cmbMes.SelectedValue) < 10, "0", "") & cmbMes.SelectedValue
        Dim NomeFicheiro As String = "SAL " & cmbAno.GetItemText(cmbAno.SelectedItem) & MesStr
        'Inicializa
        Dim mex As New ManageExcel.PretyXLS2007
        mex.CreatSingleShet("Shet1")
        Dim dt1 As New DataTable
        dt1.Columns.Add("Cabeçalho", GetType(String))
        dt1.Columns.Add(" ", GetType(String))
        dt1.AcceptChanges()
        Dim Lcells As New List(Of ManageExcel.PretyXLS2007.Cell)
        Dim strLinhas As New List(Of String)
        For Each c As DataColumn In dt1.Columns
            ' First block: a two-column header row, then label/value rows for the school IBAN,
            ' currency, processing date and reference, ending with a blank separator row.
            Lcells.Add(New ManageExcel.PretyXLS2007.Cell(c.ColumnName, 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
            strLinhas.Add(c.ColumnName)
        Next
        mex.AddRow(Lcells.ToArray, 12, 1)
        dt1.Rows.Add("NIB Ordenante", txtIban.Text)
        dt1.Rows.Add("Moeda de Origem:", MoedaBanco)
        dt1.Rows.Add("Data de Processamento:", dtpDiaTransferencia.Value.To_ddmmyyyy_ZeroPadded)
        dt1.Rows.Add("Código de Operação", "")
        dt1.Rows.Add("Referência do Ordenante:", "Salários")
        dt1.Rows.Add(" ", " ")

        For Each dr As DataRow In dt1.Rows
            Dim LRows As New List(Of ManageExcel.PretyXLS2007.Cell)
            For Each st As String In strLinhas
                ' Cells are read by column name through strLinhas, so their order follows the
                ' table's columns.
                LRows.Add(New ManageExcel.PretyXLS2007.Cell(dr.Try(st), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Left))
            Next
            mex.AddRow(LRows.ToArray, 12, 1)
        Next

        'Vai preencher os dados...
        Dim dt As New DataTable
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Referência da Transferência", GetType(String))
        dt.Columns.Add("Referência da Empresa", GetType(String))
        dt.Columns.Add("Morada do Beneficiário", GetType(String))
        dt.Columns.Add("IBAN ou NIB", GetType(String))
        dt.Columns.Add("VALOR", GetType(String))
        dt.Columns.Add("Moeda", GetType(String))
        dt.AcceptChanges()
        Dim Lcells1 As New List(Of ManageExcel.PretyXLS2007.Cell)
        ' strLinhas is refilled with the second table's columns, so the loop below reads the right
        ' fields.
        strLinhas.Clear()
        For Each c1 As DataColumn In dt.Columns
            Lcells1.Add(New ManageExcel.PretyXLS2007.Cell(c1.ColumnName, 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Center))
            strLinhas.Add(c1.ColumnName)
        Next
        mex.AddRow(Lcells1.ToArray, 12, 1)

        Dim TotalSum As Double = 0
        ' One row per non-EURO line, with the amount as Decimal; the running sum feeds a final
        ' "Total" row rounded to 2 decimals.
        For Each dli As DTOLinhaFicheiroBancoMultiMoeda In (From x In FichBanco._ListaVencimentos Where x._Moeda <> "EURO")
            dt.Rows.Add(dli._NomeFuncionario, NomeFicheiro, "", "", dli._IBANFuncionario, CDec(dli._ValorReceber), MoedaBanco)
            TotalSum = TotalSum + dli._ValorReceber
        Next
        dt.Rows.Add("Total", "", "", "", "", UtilService.Arredonda(TotalSum, 2), "")
        For Each dr As DataRow In dt.Rows
            Dim LRows As New List(Of ManageExcel.PretyXLS2007.Cell)
            For Each st As String In strLinhas
                LRows.Add(New ManageExcel.PretyXLS2007.Cell(dr.Try(st), 1, 64, NPOI.SS.UserModel.HorizontalAlignment.Left))
            Next
            mex.AddRow(LRows.ToArray, 12, 1)
        Next
        Me.Cursor = Cursors.Default
        SendFile(mex.AsByteArray, NomeFicheiro & ".xlsx", DownloadContentType.Excel)

    End Sub
End Class
