' Lets a user pick a salary year and month, loads that month's bank transfer file (one line per
' employee, in more than one currency), shows it in a filterable grid and produces bank export
' files from it. PopulateForm fills the year and month combos, and choosing a month calls
' PreencheVencimentos. That method decides whether the period is locked, fetches the file from the
' service, and fills the grid and the bank and currency filter combos. The loaded file in
' FichBanco is shared state: edits, deletions, searches, totals and exports all read or change its
' _ListaVencimentos, and each grid row's Tag points back at its line. The Inicio flag and each
' combo's Tag (-1000 meaning nothing handled yet) stop programmatic combo fills from triggering
' reloads. Generating files saves the header and validates employee data, then branches by the
' options chosen in a dialog into zipped SEPA XML or per-bank spreadsheets.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports System.Text
Imports System.Drawing
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports Gizmox.WebGUI.Forms

Public Class MenuBancoMultiMoeda

    Inherits InovarMais.Core.Web.UserControlBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Signature of the event raised when a grid row is clicked; the argument is the _FKPessoal of
    ''' that row's line.
    ''' </summary>
    Public Delegate Sub PessoalSelecionadoChangedEventHandler(ByVal IDFuncionario As Integer)
    Public Event PessoalSelecionadoChanged As PessoalSelecionadoChangedEventHandler

    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private sBancoVenc As New InovarServices.Pessoal.VencimentoMultiMoedaService
    Private sBanco As New InovarServices.Pessoal.BancosService
    Private sExportacao As New InovarServices.Pessoal.ExportacoesService
    ''' <summary>
    ''' Maps the four-character bank code found at positions 5 to 8 of a trimmed IBAN to a bank
    ''' name; it feeds the bank filter combo and is passed to the service when a file is fetched.
    ''' </summary>
    Private ListaBancos As Dictionary(Of String, String) = New Dictionary(Of String, String)
    ''' <summary>
    ''' The file currently loaded for the selected year and month. It stays Nothing until a month is
    ''' loaded, and PopulateForm uses it to run its setup only before that first load.
    ''' </summary>
    Private FichBanco As DALDTOsPESSOAL.DTOFicheiroBancoMultiMoeda = Nothing
    ''' <summary>
    ''' Default access profile until DefineAcesso replaces it; PreencheVencimentos reads SoLeitura,
    ''' PEditar and PApagar from it.
    ''' </summary>
    Private confp As New configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Set by PreencheVencimentos from the user type and the period lock; it is passed to the
    ''' service and to the line editor so both treat the data as read-only.
    ''' </summary>
    Private BloquearJanela As Boolean = False
    ''' <summary>
    ''' While True, the combo SelectedValueChanged handlers exit at once, so filling or preselecting
    ''' combos from code does not reload or refilter the grid.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Year and month the service reports as active for salary processing; a month of 0 means none,
    ''' and PopulateForm then falls back to the last month saved.
    ''' </summary>
    Private AnoActivo As Integer = 0
    Private MesActivo As Integer = 0


    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Banco"
        End Get
    End Property

    ''' <summary>
    ''' One-time setup: it returns immediately once a file has been loaded. The year is preselected
    ''' with Inicio set so no handler fires. Inicio is then cleared before the month is set, so
    ''' cmbMes_SelectedValueChanged runs and loads the month through PreencheVencimentos; this works
    ''' because PreencheComboMeses left cmbMes.Tag at -1000, which differs from any real month.
    ''' </summary>
    Public Sub PopulateForm()
        If FichBanco IsNot Nothing Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        ' Dirty warnings stay off while the form is filled from code, so loading data does not
        ' count as a user edit; they are switched back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        ' The total label shows the school's currency code.
        Label1.Text = "TOTAL (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
        ' Must run before PreencheVencimentos, which reads confp to decide locking and which
        ' buttons to show.
        DefineAcesso()
        ListaBancos = sBanco.DaListaBancos()

        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        LimpaRegistos()
        PreencheComboAnos()
        Inicio = True
        cmbAno.SelectedValue = AnoActivo
        ' Months depend on the year, so this fill comes after the year is chosen and while Inicio
        ' is still True.
        PreencheComboMeses(AnoActivo)
        Inicio = False
        ' With no active month, the month combo is set to the last month that has a saved bank
        ' file for the active year.
        If MesActivo = 0 Then
            cmbMes.SelectedValue = sBanco.DaUltimoMesGravadoFicheiroBanco(UserHelper.IDDaEscola, AnoActivo)
        Else
            cmbMes.SelectedValue = MesActivo
        End If
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a file name from a bank name: accents are stripped, ".DAT" is appended, and commas
    ''' and hyphens are removed while "ç"/"Ç" become "c"/"C".
    ''' </summary>
    Private Function DaNomeBancoParaFicheiro(ByVal Nome As String) As String
        Return Replace(Replace(Replace(Replace(InovarServices.GLOBAL_.UtilService.TiraAcentos(Nome) & ".DAT", ",", ""), "ç", "c"), "Ç", "C"), "-", "")
    End Function

    ''' <summary>
    ''' Rebuilds the year combo from the years the service allows salaries for, using the year as
    ''' both ID and display text. Tag is reset to -1000 so that the first real selection counts as a
    ''' change.
    ''' </summary>
    Private Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Valor", GetType(System.String))
        Dim Anos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For i = 0 To Anos.Count - 1
            dt.Rows.Add(Anos(i), Anos(i))
        Next
        dt.AcceptChanges()
        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        ' No year is left selected; PopulateForm or the user picks one afterwards.
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000
    End Sub

    ''' <summary>
    ''' Rebuilds the month combo for a year from the service's month-number to month-name map. Tag
    ''' is cleared first, so SelectedValueChanged events raised while the data source changes exit
    ''' at the Tag check; it is then set to -1000 so the next real selection loads data.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        cmbMes.Tag = Nothing

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Valor", GetType(System.String))
        Dim Meses As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)
        For Each key In Meses.Keys
            dt.Rows.Add(key, Meses(key))
        Next
        dt.AcceptChanges()
        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    ''' <summary>
    ''' Builds the bank filter from fixed entries plus one entry per distinct bank code found in the
    ''' loaded lines. It does nothing when no file is loaded.
    ''' </summary>
    Private Sub PreencheComboBancos()
        cmbBancos.DataSource = Nothing
        cmbBancos.Items.Clear()
        cmbBancos.Tag = Nothing

        If FichBanco Is Nothing Then
            Exit Sub
        End If

        If FichBanco IsNot Nothing Then
            Dim dt As New DataTable
            dt.Columns.Add("ID", GetType(System.String))
            dt.Columns.Add("Valor", GetType(System.String))
            Dim Lista As New Dictionary(Of String, String)
            ' Sentinel keys: "-99999" shows every line, and the other three are matched in
            ' PreencheGridFicheiro against the BIC/SWIFT values shown here.
            Lista.Add("-99999", "<TODOS>")
            Lista.Add("-99991", "BIM")
            Lista.Add("-99992", "BIM-I")
            Lista.Add("-99993", "BCI")
            For Each l In FichBanco._ListaVencimentos
                ' Bank code is characters 5 to 8 of the trimmed IBAN; for example "XX00ABCD1234"
                ' gives "ABCD".
                Dim BancoLin = Mid(LTrim(RTrim(l._IBANFuncionario)), 5, 4)
                ' Lines whose BIC is one of the three fixed entries are already covered by those
                ' entries and add nothing here.
                If {"BIM", "BIM-I", "BCI"}.Contains(l._BICSWIFTFuncionario) = False Then
                    Dim NomeBanco As String = ""
                    If ListaBancos.ContainsKey(BancoLin) Then
                        NomeBanco = ListaBancos(BancoLin)
                    Else
                        NomeBanco = "BANCO NÃO IDENTIFICADO (" & BancoLin & ")"
                    End If
                    ' Each bank code is added once, however many lines share it.
                    If Lista.ContainsKey(BancoLin) = False Then
                        Lista.Add(BancoLin, NomeBanco)
                    End If
                End If
            Next
            For Each key In Lista.Keys
                dt.Rows.Add(key, Lista(key))
            Next
            dt.AcceptChanges()
            dt.DefaultView.Sort = "Valor"
            Gui.FillCombo(cmbBancos, dt.DefaultView.ToTable, "Valor", "ID")
            ' Starts on the all-banks entry. Tag -1000 makes the next user choice count as a
            ' change.
            cmbBancos.SelectedValue = "-99999"
            cmbBancos.Tag = -1000
        End If
    End Sub

    ''' <summary>
    ''' Currency filter: "--" (ID "-99999") shows every currency, "EURO" shows euro lines, and the
    ''' school's own currency code shows lines in that currency. The IDs are compared with each
    ''' line's _Moeda in PreencheGridFicheiro.
    ''' </summary>
    Private Sub PreencheComboMoeda()
        cmbMoeda.DataSource = Nothing
        cmbMoeda.Items.Clear()
        cmbMoeda.Tag = Nothing
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.String))
        dt.Columns.Add("Valor", GetType(System.String))
        Dim Lista As New Dictionary(Of String, String)
        dt.Rows.Add("-99999", "--")
        dt.Rows.Add("EURO", "€")
        dt.Rows.Add(UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.EscolaMultiMoedaSiglaMoeda)

        Gui.FillCombo(cmbMoeda, dt.DefaultView.ToTable, "Valor", "ID")
        cmbMoeda.SelectedValue = "-99999"
        cmbMoeda.Tag = -1000
    End Sub

    ''' <summary>
    ''' Loads one year and month: works out the lock state, fetches the bank file, fills header
    ''' fields, grid, totals and log, then rebuilds the filter combos.
    ''' </summary>
    Private Sub PreencheVencimentos(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' Stores the chosen period in shared reporting state so reports use the same year and
        ' month.
        ReportingHelper.Reporting_Bancos_AnoSeleccionado = Ano
        ReportingHelper.Reporting_Bancos_MesSeleccionado = Mes

        ' Administrators are locked only when the period itself is locked.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        ElseIf UserHelper.TipoUtilizadorProgramaConsulta Or confp.SoLeitura Then
            BloquearJanela = True
            btGerarFicheiro.Visible = False
        Else
            ' When the school uses process management but not for salaries, only the configured
            ' responsible person may edit; everyone else is locked. Other users follow the period
            ' lock.
            If UserHelper.EscolaUsaGestaoProcessos And UserHelper.EscolaUsaGestaoProcessosVenc = False _
                And UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                '--- UTILIZADORES SEM PERMISSÃO
                BloquearJanela = True
            Else
                '--- OUTROS UTILIZADORES
                BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
            End If
        End If

        ' Recalculate and delete stay available on a locked period when the profile grants edit or
        ' delete permission.
        btRecalcular.Visible = (BloquearJanela = False OrElse confp.PEditar)
        btApagarRegisto.Visible = (BloquearJanela = False OrElse confp.PApagar)

        ' The lock flag, bank map, currency code and user IP go to the service together with
        ' school, year and month; the returned object becomes the shared FichBanco.
        FichBanco = sBancoVenc.GetFicheiroBanco(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, ListaBancos, UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.LogUtilizadorIP)
        txtReferenciaEscola.Text = FichBanco._ReferenciaEscola
        txtIban.Text = FichBanco._IBANEscola
        txtSwift.Text = FichBanco._SWIFTEscola
        ' A primary key of 0 marks a file not yet saved, so the transfer date defaults to today;
        ' otherwise the stored date is used.
        If FichBanco._PKFicheiroBanco = 0 Then
            dtpDiaTransferencia.Value = DateTime.Now.Date
        Else
            dtpDiaTransferencia.Value = CDateMinha(FichBanco._DataTransferencia)
        End If
        ' Initial display shows all banks and computes the totals. The currency combo has not been
        ' rebuilt yet, so its previous selection still filters this first fill.
        PreencheGridFicheiro("-99999", True, FichBanco._ListaVencimentos)
        If FichBanco._PKFicheiroBanco = 0 Then
            lbLog.Text = ""
        Else
            Dim T1 = sBancoVenc.GetDataCriacaoFicheiroBanco(FichBanco._PKFicheiroBanco)
            Dim T2 = sBancoVenc.GetUltimaDataAlteracaoFicheiroBanco(FichBanco._PKFicheiroBanco)
            lbLog.Text = If("Criado em " & T1 & ", alterado em " & T2, "")
        End If
        ' Both filter combos are rebuilt with handlers suppressed, so resetting them does not
        ' refilter the grid a second time.
        Inicio = True
        PreencheComboBancos()
        PreencheComboMoeda()
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refills the grid from the given lines, filtered by the currency combo and the bank code.
    ''' Each row keeps its line in Tag, which totals, clicks, edits, deletion and Excel export read
    ''' back. Totals are recomputed only when PreencherTotais is True.
    ''' </summary>
    Private Sub PreencheGridFicheiro(ByVal CodBanco As String, ByVal PreencherTotais As Boolean, ByVal LinhasFich As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda))
        Me.Cursor = Cursors.WaitCursor
        DGBancos.Clear()
        Dim Moeda As String = ""
        ' No currency selected, or the "--" entry, means no currency filter.
        If cmbMoeda.SelectedItem IsNot Nothing Then
            Moeda = cmbMoeda.SelectedValue
            If Moeda = "-99999" Then Moeda = ""
        End If
        For Each l In LinhasFich
            If Moeda = "" OrElse l._Moeda = Moeda Then
                ' "-99999" accepts every line. The three fixed codes match the BIC exactly. Any
                ' other code is compared with characters 5 to 8 of the trimmed IBAN, as in
                ' PreencheComboBancos.
                If CodBanco = "-99999" Then
                    DGBancos.Rows.Add(l._NumeroProcesso, l._NomeFuncionario, l._IBANFuncionario, l._BICSWIFTFuncionario, l._Moeda, l._ValorReceber, " ")
                    Dim R As DataGridViewRow = DGBancos.LastRow
                    ' The amount is shown in red when the stored value to receive differs from the
                    ' current value.
                    If l._ValorReceber <> l._ValorReceberAtual Then
                        R.Cells(dgtValorReceber.Name).Style.ForeColor = Color.Red
                    End If
                    R.Tag = l
                ElseIf CodBanco = "-99991" Then
                    If l._BICSWIFTFuncionario = "BIM" Then
                        DGBancos.Rows.Add(l._NumeroProcesso, l._NomeFuncionario, l._IBANFuncionario, l._BICSWIFTFuncionario, l._Moeda, l._ValorReceber, " ")
                        Dim R As DataGridViewRow = DGBancos.LastRow
                        If l._ValorReceber <> l._ValorReceberAtual Then
                            R.Cells(dgtValorReceber.Name).Style.ForeColor = Color.Red
                        End If
                        R.Tag = l
                    End If
                ElseIf CodBanco = "-99992" Then
                    If l._BICSWIFTFuncionario = "BIM-I" Then
                        DGBancos.Rows.Add(l._NumeroProcesso, l._NomeFuncionario, l._IBANFuncionario, l._BICSWIFTFuncionario, l._Moeda, l._ValorReceber, " ")
                        Dim R As DataGridViewRow = DGBancos.LastRow
                        If l._ValorReceber <> l._ValorReceberAtual Then
                            R.Cells(dgtValorReceber.Name).Style.ForeColor = Color.Red
                        End If
                        R.Tag = l
                    End If
                ElseIf CodBanco = "-99993" Then
                    If l._BICSWIFTFuncionario = "BCI" Then
                        DGBancos.Rows.Add(l._NumeroProcesso, l._NomeFuncionario, l._IBANFuncionario, l._BICSWIFTFuncionario, l._Moeda, l._ValorReceber, " ")
                        Dim R As DataGridViewRow = DGBancos.LastRow
                        If l._ValorReceber <> l._ValorReceberAtual Then
                            R.Cells(dgtValorReceber.Name).Style.ForeColor = Color.Red
                        End If
                        R.Tag = l
                    End If
                Else
                    Dim BancoLin = Mid(LTrim(RTrim(l._IBANFuncionario)), 5, 4)
                    If BancoLin = CodBanco Then
                        DGBancos.Rows.Add(l._NumeroProcesso, l._NomeFuncionario, l._IBANFuncionario, l._BICSWIFTFuncionario, l._Moeda, l._ValorReceber, " ")
                        Dim R As DataGridViewRow = DGBancos.LastRow
                        If l._ValorReceber <> l._ValorReceberAtual Then
                            R.Cells(dgtValorReceber.Name).Style.ForeColor = Color.Red
                        End If
                        R.Tag = l
                    End If
                End If
            End If
        Next
        If PreencherTotais Then
            CalculaTotais()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums the rows now in the grid, not the whole file, so totals follow the active filters.
    ''' "EURO" lines go to the euro total and every other currency goes to the second total; each
    ''' sum is rounded to 2 decimals before formatting.
    ''' </summary>
    Private Sub CalculaTotais()

        Dim TotalEuro As Double = 0
        Dim TotalMetical As Double = 0

        For Each R As DataGridViewRow In DGBancos.Rows
            Dim l As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda = R.Tag
            Dim Moeda As String = l._Moeda
            Select Case Moeda
                Case "EURO"
                    TotalEuro += l._ValorReceber
                Case Else
                    TotalMetical += l._ValorReceber
            End Select
        Next

        txtTotalEuro.Text = FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalEuro, 2))
        txtTotalMT.Text = FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalMetical, 2))
    End Sub

    ''' <summary>
    ''' Returns one row per problem found. Only euro lines whose IBAN starts with "PT50" are
    ''' checked, and an empty result means no problems.
    ''' </summary>
    Private Function VerificaDadosFuncionarios() As DataTable
        Me.Cursor = Cursors.WaitCursor
        Dim Dt As New DataTable
        Dt.Columns.Add("Tipo", GetType(String))
        Dt.Columns.Add("Processo", GetType(Integer))
        Dt.Columns.Add("Nome", GetType(String))
        Dt.Columns.Add("Observacoes", GetType(String))
        Dt.AcceptChanges()
        '--- VALIDA NIBS
        For Each l In FichBanco._ListaVencimentos.Where(Function(x) x._Moeda = "EURO" AndAlso x._IBANFuncionario.StartsWith("PT50"))
            ' A line is reported at most once. A wrong IBAN length (anything but 25 characters) is
            ' reported, and the BIC is checked only when the length is correct.
            If Len(l._IBANFuncionario) <> 25 Then
                Dt.Rows.Add("Funcionários/Docentes com IBAN inválido", l._NumeroProcesso, l._NomeFuncionario, l._IBANFuncionario)
                '--- VALIDA BANCOS
            ElseIf LTrim(RTrim(l._BICSWIFTFuncionario)) = "" Then
                Dt.Rows.Add("Funcionários/Docentes com BIC_SWIFT inválido", l._NumeroProcesso, l._NomeFuncionario, l._BICSWIFTFuncionario)
            End If
        Next
        Me.Cursor = Cursors.Default
        Return Dt
    End Function

    ''' <summary>
    ''' Fills the error report with the problem table and school header fields, then sends it to the
    ''' browser as a PDF.
    ''' </summary>
    Private Sub ImprimeRelatorioErros(ByVal DT As DataTable)
        Using RPT As New PE073_Relatorio_ErrosFicheiroBanco
            RPT.Database.Tables(0).SetDataSource(DT)
            ' Formula field text is wrapped in single quotes so the report treats each value as a
            ' string literal.
            RPT.DataDefinition.FormulaFields("AnoCivil").Text = "'" & cmbAno.GetItemText(cmbAno.SelectedItem) & "'"
            RPT.DataDefinition.FormulaFields("Mes").Text = "'" & cmbMes.GetItemText(cmbMes.SelectedItem) & "'"
            RPT.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'PE073'"
            RPT.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            RPT.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            RPT.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            RPT.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"
            SendFile(RPT.ExportToStream(InovarServices.CrystalReportsExtensions.CrystalReportsExtensions.ToCrystalFormat(DownloadContentType.Pdf)), "ErrosFicheiroBanco.pdf", DownloadContentType.Pdf)
        End Using
    End Sub

    ''' <summary>
    ''' When the year really changes (Tag holds the last year handled), the grid is cleared, the
    ''' month is deselected and the months for the new year are loaded. A month must then be chosen
    ''' to load data.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedValueChanged
        If Inicio Then
            Exit Sub
        End If
        '--- COMBO ANO
        If cmbAno.SelectedItem IsNot Nothing Then
            If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
                LimpaRegistos()
                cmbAno.Tag = cmbAno.SelectedValue
                cmbMes.SelectedItem = Nothing
                PreencheComboMeses(cmbAno.SelectedValue)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads data only when both combos have a selection, Tag is set (it is Nothing while
    ''' PreencheComboMeses is rebuilding), and the month differs from the last one handled.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio Then
            Exit Sub
        End If
        '--- COMBO MÊS
        If cmbAno.SelectedItem IsNot Nothing Then
            If cmbMes.SelectedItem IsNot Nothing Then
                If cmbMes.Tag IsNot Nothing Then
                    If CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
                        LimpaRegistos()
                        cmbMes.Tag = cmbMes.SelectedValue
                        ' Tag is updated before loading, so events raised during the load see the
                        ' month as already handled.
                        PreencheVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Row index -1 is the header, which has no line to report.
    ''' </summary>
    Private Sub DGBancos_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGBancos.CellClick
        If e.RowIndex <> -1 Then
            Dim L As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda = DGBancos.Rows(e.RowIndex).Tag
            RaiseEvent PessoalSelecionadoChanged(L._FKPessoal)
        End If
    End Sub

    ''' <summary>
    ''' Opens the line editor for the current row, read-only when the period is locked; saving calls
    ''' GravouJanelaFicheiro.
    ''' </summary>
    Private Sub DGBancos_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGBancos.CellDoubleClick
        If DGBancos.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim L As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda = DGBancos.CurrentRow.Tag
        '--- ABRE JANELA
        Dim F As New JVencBancoMultiMoeda
        If BloquearJanela Then
            F.BloquearDados()
        End If
        AddHandler F.GravouDados, AddressOf GravouJanelaFicheiro
        F.PopulateForm(L, FichBanco._PKFicheiroBanco)
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Applies a save from the line editor to the loaded list. An edit replaces the current row's
    ''' line with the returned one, while a new record is only appended. The grid is then rebuilt
    ''' with the current bank filter and fresh totals.
    ''' </summary>
    Private Sub GravouJanelaFicheiro(ByVal NovoRegisto As Boolean, ByVal L As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)
        If NovoRegisto = False Then
            ' Relies on the current row still being the one that was opened, because its Tag is
            ' the instance removed from the list.
            Dim L2 As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda = DGBancos.CurrentRow.Tag
            FichBanco._ListaVencimentos.Remove(L2)
        End If
        FichBanco._ListaVencimentos.Add(L)
        '--- ACTUALIZA GRELHA
        PreencheGridFicheiro(cmbBancos.SelectedValue, True, FichBanco._ListaVencimentos)
    End Sub

    ''' <summary>
    ''' Asks for confirmation; ApagaRegisto runs only when the user answers yes.
    ''' </summary>
    Private Sub btApagarRegisto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btApagarRegisto.Click
        If DGBancos.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende Apagar.")
            Exit Sub
        End If
        Dim F As New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar Registo", .ConteudoMensagem = "Apagar o registo seleccionado?"}
        AddHandler F.BotaoSimClicked, AddressOf ApagaRegisto
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the current row's line through the service (recording the user built from the caller
    ''' IP), then removes it from the list and the grid. Finally it rebuilds the grid so filters and
    ''' totals match.
    ''' </summary>
    Private Sub ApagaRegisto()
        Me.Cursor = Cursors.WaitCursor

        Dim LinhaApagar As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda = DGBancos.CurrentRow.Tag
        sBancoVenc.DeleteLinhaFicheiroBanco(LinhaApagar._PKLinhaFicheiro, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        '--- APAGA REGISTO DA COLLECTION
        FichBanco._ListaVencimentos.Remove(LinhaApagar)
        '--- APAGA GRELHA
        DGBancos.Rows.Remove(DGBancos.CurrentRow)
        '--- ACTUALIZA GRELHA
        PreencheGridFicheiro(cmbBancos.SelectedValue, True, FichBanco._ListaVencimentos)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Recalculation needs a chosen year, a chosen month and a loaded file; the user is warned that
    ''' saved data will be deleted.
    ''' </summary>
    Private Sub btRecalcular_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRecalcular.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichBanco Is Nothing Then
            MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If
        Dim Msg As String = "Recalcular Ficheiro?" & vbNewLine & vbNewLine & " - Ao recalcular irá eliminar os dados já gravados"
        Dim F As New MyYesOrNoMessageBox With {.TituloMensagem = "Recalcular", .ConteudoMensagem = Msg}
        AddHandler F.BotaoSimClicked, AddressOf RecalculaValores
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the stored file, then reloads the period so the service builds the file again.
    ''' </summary>
    Private Sub RecalculaValores()
        Me.Cursor = Cursors.WaitCursor
        sBancoVenc.DeleteFicheiroBanco(FichBanco._PKFicheiroBanco, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
        '--- ACTUALIZA GRELHA
        PreencheVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refilters the grid by bank without recomputing totals. It ignores programmatic changes,
    ''' empty selections, a missing file, and a Tag that is not yet set.
    ''' </summary>
    Private Sub cmbBancos_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBancos.SelectedValueChanged
        If Inicio Then
            Exit Sub
        End If
        If cmbBancos.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If FichBanco Is Nothing Then
            Exit Sub
        End If
        If cmbBancos.Tag Is Nothing Then
            Exit Sub
        End If

        If CStr(cmbBancos.Tag) <> CStr(cmbBancos.SelectedValue) Then
            cmbBancos.Tag = cmbBancos.SelectedValue
            PreencheGridFicheiro(cmbBancos.SelectedValue, False, FichBanco._ListaVencimentos)
        End If

    End Sub

    ''' <summary>
    ''' Collects every validation message before showing any, then saves the file header. Employee
    ''' data is validated next, and only a clean result opens the dialog that picks which files to
    ''' produce.
    ''' </summary>
    Private Sub btGerarFicheiro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btGerarFicheiro.Click
        Dim S = ""
        If cmbAno.SelectedItem Is Nothing Then
            S = "Ano inválido"
        End If
        If cmbMes.SelectedItem Is Nothing Then
            S += vbNewLine & "Mês inválido"
        End If
        If LTrim(RTrim(txtReferenciaEscola.Text)) = "" Then
            S += vbNewLine & "Não indicou a Referência da Escola"
        End If
        ' The school's IBAN must have at least 25 characters after trimming.
        If Len(LTrim(RTrim(txtIban.Text))) < 25 Then
            S += vbNewLine & "IBAN da Escola inválido"
        End If
        If LTrim(RTrim(S)) <> "" Then
            MostraMessageBox("Validação de Dados", S)
            Exit Sub
        End If

        ' The header is saved before employee validation, so it is stored even when the error
        ' report stops generation.
        sBancoVenc.SaveRegistoFicheiroBanco(FichBanco._PKFicheiroBanco, UserHelper.IDDaEscola, cmbAno.GetItemText(cmbAno.SelectedItem), cmbMes.SelectedValue, txtReferenciaEscola.Text, txtIban.Text, txtSwift.Text, dtpDiaTransferencia.Value.Date, UserHelper.LogUtilizadorIP)
        Dim Dt As DataTable = VerificaDadosFuncionarios()
        If Dt.Rows.Count Then
            ImprimeRelatorioErros(Dt)
        Else
            ' The dialog's GerarFicheiroBanco event calls ExportaFicheiro with one flag per file
            ' type.
            Dim F As New JFicheiroMultiMoeda
            AddHandler F.GerarFicheiroBanco, AddressOf ExportaFicheiro
            F.PopulateForm()
            F.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Produces the export chosen in the dialog. The flags are tested in a fixed order and only the
    ''' first True one among SEPA Excel, the two BCI options and the four BIM options is handled;
    ''' when none of those is set, SEPA XML files are built for the euro and/or MT flags and sent as
    ''' a zip.
    ''' </summary>
    Private Sub ExportaFicheiro(ByVal FicheiroEuro As Boolean, ByVal FicheiroMT As Boolean, ByVal FicheiroSEPAExcel As Boolean, ByVal FicheiroBCIEuro As Boolean, ByVal FicheiroBCIMT As Boolean,
                                ByVal FichBIMEuro As Boolean, ByVal FichBIMMT As Boolean, ByVal FichBIM_I_Euro As Boolean, ByVal FichBIM_I_MT As Boolean)

        Dim AnoSelecionado = CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
        Dim MesSelecionado = CInt(cmbMes.SelectedValue)
        Dim SMes = cmbMes.GetItemText(cmbMes.SelectedItem)
        Dim RD As String = CStr(dtpDiaTransferencia.Value.Year) & If(dtpDiaTransferencia.Value.Month < 10, "0", "") & CStr(dtpDiaTransferencia.Value.Month) & If(dtpDiaTransferencia.Value.Day < 10, "0", "") & CStr(dtpDiaTransferencia.Value.Day)

        Dim SB As New StringBuilder
        Dim Caminho As String = ""
        Dim NomeFich = ""

        If FicheiroSEPAExcel Then
            GeraFicheiroSEPAExcel(AnoSelecionado, MesSelecionado)
        ElseIf FicheiroBCIEuro Then
            Dim F As New JEscolasMultiMoeda
            AddHandler F.EscolheuEscola, AddressOf EscolheuEscolasPessoalFicheiroBCIEuro
            F.PopulateForm(FichBanco._ListaVencimentos)
            F.ShowDialog()
        ElseIf FicheiroBCIMT Then
            Dim F As New JEscolasMultiMoeda
            AddHandler F.EscolheuEscola, AddressOf EscolheuEscolasPessoalFicheiroBCIMT
            F.PopulateForm(FichBanco._ListaVencimentos)
            F.ShowDialog()
        ElseIf FichBIMEuro Then
            Dim L = (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO" AndAlso x._BICSWIFTFuncionario = "BIM").ToList
            Dim Desc As String = "SALARIO " & AnoSelecionado & "-" & If(MesSelecionado < 10, "0", "") & MesSelecionado
            GeraFicheiroBIMExcel(AnoSelecionado, MesSelecionado, L, "BIM-EUR", 26, Desc)
        ElseIf FichBIMMT Then
            Dim L = (From x In FichBanco._ListaVencimentos Where x._Moeda = "MT" AndAlso x._BICSWIFTFuncionario = "BIM").ToList
            Dim Desc As String = "Remun " & AnoSelecionado & "-" & If(MesSelecionado < 10, "0", "") & MesSelecionado
            GeraFicheiroBIMExcel(AnoSelecionado, MesSelecionado, L, "BIM-MTS", 0, Desc)
        ElseIf FichBIM_I_Euro Then
            Dim L = (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO" AndAlso x._BICSWIFTFuncionario = "BIM-I").ToList
            Dim Desc As String = "INST-Remun. " & AnoSelecionado & "-" & If(MesSelecionado < 10, "0", "") & MesSelecionado
            GeraFicheiroBIM_I_Excel(AnoSelecionado, MesSelecionado, L, "BIM_I-EUR", 26, Desc, "00000001")
        ElseIf FichBIM_I_MT Then
            Dim L = (From x In FichBanco._ListaVencimentos Where x._Moeda = "MT" AndAlso x._BICSWIFTFuncionario = "BIM-I").ToList
            Dim Desc As String = "INST-Remun. " & AnoSelecionado & "-" & If(MesSelecionado < 10, "0", "") & MesSelecionado
            GeraFicheiroBIM_I_Excel(AnoSelecionado, MesSelecionado, L, "BIM_I-MTS", 0, Desc, "00000002")
        Else
            Me.Cursor = Cursors.WaitCursor
            Dim ListaEuro As New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)
            Dim ListaMT As New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)

            ' Builds the nested output folders one level at a time under the web root: FICHEIROS
            ' VENCIMENTOS, then BANCO, then a "<month name>-<year>" folder.
            Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
            Utils.VerificaExisteDirectoriaECria(Caminho)
            Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO"
            Utils.VerificaExisteDirectoriaECria(Caminho)
            Caminho = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO\" & SMes & "-" & CStr(AnoSelecionado) & ""
            Utils.VerificaExisteDirectoriaECria(Caminho)
            Caminho = Caminho & "\" & NomeFich
            Utils.VerificaExisteDirectoriaECria(Caminho)

            Dim CaminhoTMP = Caminho & "\TMP_Ficheiros"
            ' Empties the temporary folder left by an earlier run. Any exception is ignored, so a
            ' missing folder does not stop generation, and the folder is created right after.
            Try
                For Each F In System.IO.Directory.GetFiles(CaminhoTMP)
                    System.IO.File.Delete(F)
                Next
            Catch ex As Exception

            End Try
            '--- VERIFICA DE EXISTE DIRECTORIA
            Utils.VerificaExisteDirectoriaECria(CaminhoTMP)

            ' Only lines in the flagged currency whose IBAN starts with "PT50" or "ES03" go into
            ' the SEPA files.
            If FicheiroEuro Then
                ListaEuro = (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO" AndAlso (x._IBANFuncionario.StartsWith("PT50") OrElse x._IBANFuncionario.StartsWith("ES03"))).ToList
            End If
            If FicheiroMT Then
                ListaMT = (From x In FichBanco._ListaVencimentos Where x._Moeda = "MT" AndAlso (x._IBANFuncionario.StartsWith("PT50") OrElse x._IBANFuncionario.StartsWith("ES03"))).ToList
            End If
            Dim ValorEuro = (From x In ListaEuro Select x._ValorReceber).Sum
            ' A zero euro total skips the euro file. Totals above 500000 are split across several
            ' XML files, and any failure stops before the zip is built.
            If ValorEuro Then
                If ValorEuro > 500000 Then
                    If GeraFicheiroSEPA_Partido(CaminhoTMP, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, "EUR", UserHelper.EscolaNIFEscola, ListaEuro, CaminhoTMP) = False Then
                        Exit Sub
                    End If
                ElseIf GeraFicheiroSEPA(CaminhoTMP, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, "EUR", UserHelper.EscolaNIFEscola, ListaEuro) = False Then
                    Exit Sub
                End If
            End If
            Dim ValorMT2 = (From x In ListaMT Select x._ValorReceber).Sum
            ' The MT file is built only when its total is non-zero. The zip is produced when that
            ' file succeeds or when there is nothing in MT.
            If ValorMT2 = 0 OrElse GeraFicheiroSEPA(CaminhoTMP, txtReferenciaEscola.Text, dtpDiaTransferencia.Value.Date, txtIban.Text, txtSwift.Text, "MZM", UserHelper.EscolaNIFEscola, ListaMT) Then
                Dim ZipFile As New ICSharpCode.SharpZipLib.Zip.FastZip
                Dim nm_Zip = "Bancos.Zip"
                ' The zip goes in the parent of the temporary folder, which is the folder later
                ' used to send the file.
                Dim PathZip = Replace(CaminhoTMP, "TMP_Ficheiros", "") & "\" & nm_Zip
                ' File.Delete does not throw when the file is absent, so the first run needs no
                ' existence check.
                IO.File.Delete(PathZip)
                ' Zips the whole temporary folder recursively with no file filter, so every XML
                ' written in this run is included.
                ZipFile.CreateZip(PathZip, CaminhoTMP, True, "")
                sBancoVenc.SaveRegistoGerouFicheiroBanco("Ficheiro SEPA", FichBanco, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
                SendFile(Caminho & "\" & nm_Zip, nm_Zip, DownloadContentType.OctetStream)
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Callback from the school selection dialog: exports euro BCI lines whose _FKPessoal is in the
    ''' chosen key list.
    ''' </summary>
    Private Sub EscolheuEscolasPessoalFicheiroBCIEuro(ByVal Lpks As List(Of Integer))
        Dim AnoSelecionado = CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
        Dim MesSelecionado = CInt(cmbMes.SelectedValue)
        Dim L = (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO" AndAlso x._BICSWIFTFuncionario = "BCI" AndAlso Lpks.Contains(x._FKPessoal)).ToList
        GeraFicheiroBCIExcel(AnoSelecionado, MesSelecionado, L, "BCI-EUR")
    End Sub

    ''' <summary>
    ''' Same as the euro callback, but for MT lines, and the file is named with "BCI-MZN".
    ''' </summary>
    Private Sub EscolheuEscolasPessoalFicheiroBCIMT(ByVal Lpks As List(Of Integer))
        Dim AnoSelecionado = CInt(cmbAno.GetItemText(cmbAno.SelectedItem))
        Dim MesSelecionado = CInt(cmbMes.SelectedValue)
        Dim L = (From x In FichBanco._ListaVencimentos Where x._Moeda = "MT" AndAlso x._BICSWIFTFuncionario = "BCI" AndAlso Lpks.Contains(x._FKPessoal)).ToList
        GeraFicheiroBCIExcel(AnoSelecionado, MesSelecionado, L, "BCI-MZN")
    End Sub

    ''' <summary>
    ''' Writes one SEPA XML file for the given lines, validated against the schema file under
    ''' SEPA_Util. The service returns error text. Non-empty text is shown in a popup, any partial
    ''' file is deleted and False is returned; on success the generation is logged and True is
    ''' returned.
    ''' </summary>
    Private Function GeraFicheiroSEPA(ByVal Caminho As String, ByVal DescrBancoEscola As String,
                                   ByVal DataRD As Date, ByVal IBANEscola As String, ByVal SWIFTEscola As String, ByVal Moeda As String, ByVal NIFEscola As String, ByVal Ldto As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)) As Boolean

        ' File name is "SEPA" followed by the month name without accents, the year, "_" and the
        ' currency, then ".xml".
        Dim SEPA_Erros As String = "SEPA" & cmbMes.GetItemText(cmbMes.SelectedItem).StripAccents() & CStr(cmbAno.SelectedValue) & "_" & Moeda & ".xml"
        Dim FnameSEPA = Caminho & "\" & SEPA_Erros
        Dim CaminhoRoot = Utils.GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd"
        Dim Erros As String = ""
        Erros = sExportacao.BuildXml_SEPA_MultiMoeda(NIFEscola,
                                          DescrBancoEscola,
                                               IBANEscola,
                                               SWIFTEscola,
                                               DataRD,
                                               Ldto, Moeda, FnameSEPA, CaminhoRoot, 1)
        If Trim(Erros) <> "" Then
            Utils.OpenPopupErrosProgressBar(Erros, "ERROS")
            If Dir(FnameSEPA) <> "" Then
                Kill(FnameSEPA)
            End If
            Return False
        Else
            sBancoVenc.SaveRegistoGerouFicheiroBanco("Ficheiro SEPA", FichBanco, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))
            Return True
        End If
    End Function

    ''' <summary>
    ''' Splits the lines into batches whose rounded amounts add up to at most 500000 each, keeping
    ''' their order, then writes one XML file per batch. The files are prefixed with the batch
    ''' number and passed a running sequence number. The first file that fails stops the loop and
    ''' returns False.
    ''' </summary>
    Private Function GeraFicheiroSEPA_Partido(ByVal Caminho As String, ByVal DescrBancoEscola As String,
                                   ByVal DataRD As Date, ByVal IBANEscola As String, ByVal SWIFTEscola As String, ByVal Moeda As String, ByVal NIFEscola As String, ByVal Ldto As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda), ByVal CaminhoTMP As String) As Boolean


        Dim Contador As Integer = 1
        Dim Acumulador As Double = 0
        Dim Valor As Double = 0

        Dim CaminhoRoot = Utils.GetPhysicalWebPath(Me) & "SEPA_Util\pain.001.001.03.xsd"
        Dim DTinterno As New Dictionary(Of Integer, List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda))
        Dim Ldtointerno As New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)
        For Each Lin In Ldto
            Valor = Math.Round(0 + Lin._ValorReceber, 2)
            Acumulador += Valor
            ' While the running sum stays within the limit, the line joins the current batch and
            ' the dictionary entry is replaced with a fresh copy of the batch. The copy is needed
            ' because Ldtointerno is cleared and reused when the next batch starts.
            If Acumulador <= 500000 Then
                Ldtointerno.Add(Lin)
                If DTinterno.ContainsKey(Contador) = False Then
                    DTinterno.Add(Contador, New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)(Ldtointerno))
                Else
                    DTinterno(Contador) = New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)(Ldtointerno)
                End If
            Else
                ' The line that crosses the limit starts the next batch, and the running sum
                ' restarts from its amount. Example with 300000, 150000, 100000 and 200000: batch
                ' 1 holds the first two (450000), the third would make 550000 so it starts batch
                ' 2, and the fourth brings batch 2 to 300000.
                Acumulador = Valor
                Contador += 1
                Ldtointerno.Clear()
                Ldtointerno.Add(Lin)
                DTinterno.Add(Contador, New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)(Ldtointerno))
            End If
        Next
        Dim IntPrincipal = 1
        For Each key In DTinterno.Keys
            Dim SEPA_Erros As String = CStr(key) & "SEPA" & cmbMes.GetItemText(cmbMes.SelectedItem).StripAccents() & CStr(cmbAno.SelectedValue) & "_" & Moeda & ".xml"
            Dim Fname = CaminhoTMP & "\" & SEPA_Erros
            Dim Erros As String = ""
            Erros = sExportacao.BuildXml_SEPA_MultiMoeda(NIFEscola,
                                          DescrBancoEscola,
                                               IBANEscola,
                                               SWIFTEscola,
                                               DataRD,
                                               DTinterno(key), Moeda, Fname, CaminhoRoot, IntPrincipal)
            IntPrincipal += 1

            If Trim(Erros) <> "" Then
                Utils.OpenPopupErrosProgressBar(Erros, "ERROS")
                If Dir(Fname) <> "" Then
                    Kill(Fname)
                End If
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Builds a euro spreadsheet of the PT50/ES03 lines sorted by name and sends it as
    ''' "&lt;year&gt;-&lt;zero-padded month&gt;_IGCP.xls".
    ''' </summary>
    Private Sub GeraFicheiroSEPAExcel(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        Dim Dt As New DataTable
        Dt.Columns.Add("Nome", GetType(String))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.Columns.Add("IBAN", GetType(String))
        Dt.Columns.Add("BIC", GetType(String))
        Dt.Columns.Add("NIF", GetType(String))
        Dt.Columns.Add("Referencia", GetType(String))
        Dt.Columns.Add("Codigo", GetType(String))
        Dt.Columns.Add("SemTitulo", GetType(String))
        Dt.Columns.Add("Num Func", GetType(Integer))
        Dt.Columns.Add("NIB", GetType(String))
        Dt.AcceptChanges()
        Dim Ldto = (From x In FichBanco._ListaVencimentos Where x._Moeda = "EURO" AndAlso (x._IBANFuncionario.StartsWith("PT50") OrElse x._IBANFuncionario.StartsWith("ES03"))).ToList
        For Each Lin In Ldto.OrderBy(Function(x) x._NomeFuncionario)
            ' Reference is "f" plus the process number left-padded with zeros to five digits, so
            ' 42 becomes "f00042".
            Dim Processo As String = "f" & InovarServices.UtilXml.ColocaZerosAEsquerda(Lin._NumeroProcesso, 5)
            ' NIB column is the IBAN with its first four characters removed; Replace drops every
            ' occurrence of that four-character text.
            Dim Apcb = Replace(Lin._IBANFuncionario, Strings.Left(Lin._IBANFuncionario, 4), "")
            Dt.Rows.Add(Lin._NomeFuncionario, Lin._ValorReceber, Lin._IBANFuncionario, Lin._BICSWIFTFuncionario, Lin._NIFFuncionario, Processo, "SALA", "", Lin._NumeroProcesso, Apcb)
        Next
        '--- RELEASE OPERADORAS
        Dt.AcceptChanges()
        Dim Nome As String = CStr(Ano) & "-" & If(Mes < 10, "0", "") & CStr(Mes) & "_IGCP.xls"
        SendFile(ExportToNewByteArrayExcel(Dt), Nome, DownloadContentType.MicrosoftExcel)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a BCI spreadsheet with one row per line, sorted by name and numbered from 1,
    ''' including each employee's email when one is known. It is sent as
    ''' "&lt;year&gt;-&lt;month&gt;_&lt;NomeFicheiro&gt;.xls".
    ''' </summary>
    Private Sub GeraFicheiroBCIExcel(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Ldto As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda), ByVal NomeFicheiro As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Dt As New DataTable
        Dt.Columns.Add("Seq", GetType(Integer))
        Dt.Columns.Add("Conta", GetType(String))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.Columns.Add("Descritivo a debito", GetType(String))
        Dt.Columns.Add("Descritivo a credito", GetType(String))
        Dt.Columns.Add("Nome Beneficiario", GetType(String))
        Dt.Columns.Add("Email", GetType(String))
        Dt.AcceptChanges()

        '--- RECOLHE EMAILS
        Dim ListaPks = (From x In Ldto Select x._FKPessoal).Distinct.ToList
        ' An empty key list gets -1 added so the email lookup still gets a list to query; no line
        ' can match it.
        If ListaPks.Count = 0 Then
            ListaPks.Add(-1)
        End If
        Dim sPessoal As New InovarServices.Pessoal.PessoalService
        Dim LPKemail As Dictionary(Of Integer, String) = sPessoal.GetEmailFuncionario(ListaPks)

        Dim Seq As Integer = 1
        For Each Lin In Ldto.OrderBy(Function(x) x._NomeFuncionario)
            Dim Descr_db As String = ""
            Dim Descr_cr As String = ""
            Dim EmailFunc As String = ""
            If LPKemail.ContainsKey(Lin._FKPessoal) Then
                EmailFunc = LPKemail(Lin._FKPessoal)
            End If
            Dt.Rows.Add(Seq, Lin._IBANFuncionario, Lin._ValorReceber, Descr_db, Descr_cr, Lin._NomeFuncionario, EmailFunc)
            Seq += 1
        Next
        '--- RELEASE OPERADORAS
        Dt.AcceptChanges()

        Dim Nome As String = CStr(Ano) & "-" & If(Mes < 10, "0", "") & CStr(Mes) & "_" & NomeFicheiro & ".xls"
        SendFile(ExportToNewByteArrayExcel(Dt), Nome, DownloadContentType.MicrosoftExcel)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a BIM spreadsheet, one row per line sorted by name, with document number 0,
    ''' transaction type "C", and the given description and numeric currency code.
    ''' </summary>
    Private Sub GeraFicheiroBIMExcel(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Ldto As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda), ByVal NomeFicheiro As String, ByVal Moeda As Integer, ByVal Descricao As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Dt As New DataTable
        Dt.Columns.Add("Conta", GetType(String))
        Dt.Columns.Add("Nome", GetType(String))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.Columns.Add("Nr_Documento", GetType(Integer))
        Dt.Columns.Add("Desc", GetType(String))
        Dt.Columns.Add("Tran", GetType(String))
        Dt.Columns.Add("Moeda", GetType(Integer))
        Dt.AcceptChanges()

        For Each Lin In Ldto.OrderBy(Function(x) x._NomeFuncionario)
            Dt.Rows.Add(Lin._IBANFuncionario, Lin._NomeFuncionario, Lin._ValorReceber, 0, Descricao, "C", Moeda)
        Next
        '--- RELEASE OPERADORAS
        Dt.AcceptChanges()

        Dim Nome As String = CStr(Ano) & "-" & If(Mes < 10, "0", "") & CStr(Mes) & "_" & NomeFicheiro & ".xls"
        SendFile(ExportToNewByteArrayExcel(Dt), Nome, DownloadContentType.MicrosoftExcel)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a BIM-I spreadsheet, one row per line sorted by name. Each row carries the given
    ''' ordering account and fixed ordering-party name and beneficiary address text, plus bank and
    ''' account parts cut from each employee's IBAN.
    ''' </summary>
    Private Sub GeraFicheiroBIM_I_Excel(ByVal Ano As Integer, ByVal Mes As Integer, ByVal Ldto As List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda), ByVal NomeFicheiro As String, ByVal Moeda As Integer, ByVal Descricao As String, ByVal ContaOrdenador As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Dt As New DataTable
        Dt.Columns.Add("Conta Ordenador", GetType(String))
        Dt.Columns.Add("Nome Ordenador", GetType(String))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.Columns.Add("Nr_Documento", GetType(Integer))
        Dt.Columns.Add("Descritivo", GetType(String))
        Dt.Columns.Add("Tran", GetType(String))
        Dt.Columns.Add("Moeda", GetType(Integer))
        Dt.Columns.Add("Nome Beneficiario", GetType(String))
        Dt.Columns.Add("Endereco Beneficiario", GetType(String))
        Dt.Columns.Add("Codigo Banco Beneficiario", GetType(String))
        Dt.Columns.Add("Conta Beneficiario", GetType(String))
        Dt.Columns.Add("NIB", GetType(String))
        Dt.AcceptChanges()

        For Each Lin In Ldto.OrderBy(Function(x) x._NomeFuncionario)
            ' Bank is characters 3 and 4 of the IBAN, the two characters after the country
            ' letters.
            Dim Bank As String = Strings.Right(Strings.Left(Lin._IBANFuncionario, 4), 2)
            ' Account is 11 characters that end two before the end of the IBAN: the last 13
            ' characters are taken and their first 11 kept, so for a tail "0123456789012" it is
            ' "01234567890".
            Dim Acct As String = Strings.Left(Strings.Right(Lin._IBANFuncionario, 13), 11)
            Dt.Rows.Add(ContaOrdenador, "INSTITUTO MODELO", Lin._ValorReceber, 0, Descricao, "T", Moeda, Lin._NomeFuncionario, "RUA DAS FLORES NR.10-CIDADE", Bank, Acct, Lin._IBANFuncionario)
        Next
        '--- RELEASE OPERADORAS
        Dt.AcceptChanges()

        Dim Nome As String = CStr(Ano) & "-" & If(Mes < 10, "0", "") & CStr(Mes) & "_" & NomeFicheiro & ".xls"
        SendFile(ExportToNewByteArrayExcel(Dt), Nome, DownloadContentType.MicrosoftExcel)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears the grid, the log label and both totals, which are written with a comma decimal
    ''' separator.
    ''' </summary>
    Private Sub LimpaRegistos()
        DGBancos.Clear()
        lbLog.Text = ""
        txtTotalEuro.Text = "0,00"
        txtTotalMT.Text = "0,00"
    End Sub

    ''' <summary>
    ''' Searches the loaded lines when Enter is pressed. Numeric text matches the process number
    ''' exactly, while other text is a case-insensitive substring match on the name. Empty text
    ''' restores the full list with totals.
    ''' </summary>
    Private Sub txtProcuraNome_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtProcuraNome.EnterKeyDown
        If FichBanco Is Nothing Then
            Exit Sub
        ElseIf LTrim(RTrim(txtProcuraNome.Text)) = "" Then
            PreencheGridFicheiro("-99999", True, FichBanco._ListaVencimentos)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim ListaProcurada As New List(Of DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)
        For Each L As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda In FichBanco._ListaVencimentos
            If IsNumeric(txtProcuraNome.Text) Then
                If L._NumeroProcesso = CInt(txtProcuraNome.Text) Then
                    ListaProcurada.Add(L)
                End If
            Else
                If UCase(L._NomeFuncionario).Contains(UCase(txtProcuraNome.Text)) Then
                    ListaProcurada.Add(L)
                End If
            End If
        Next
        ' Results are shown as all banks while the currency combo still filters them; totals are
        ' left as they were.
        PreencheGridFicheiro("-99999", False, ListaProcurada)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A program-level user type gets a profile with every flag the constructor sets. Other users
    ''' get the profile whose parent menu and submenu match Grupo and NomeDescritivo, and the
    ''' generate button shows only with create permission.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
            Exit Sub
        End If
        confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
        btGerarFicheiro.Visible = (confp.PCriar)
    End Sub

    ''' <summary>
    ''' The dirty warning watches the controls in GroupBox1 and uses the generate button as its
    ''' warning control.
    ''' </summary>
    Private Sub MenuBanco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btGerarFicheiro)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me.GroupBox1})
    End Sub

    ''' <summary>
    ''' Refilters the grid by currency without recomputing totals, using the same guards and Tag
    ''' check as the bank filter.
    ''' </summary>
    Private Sub cmbMoeda_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMoeda.SelectedValueChanged
        If Inicio Then
            Exit Sub
        End If
        If cmbMoeda.SelectedItem Is Nothing Then
            Exit Sub
        End If
        If FichBanco Is Nothing Then
            Exit Sub
        End If
        If cmbMoeda.Tag Is Nothing Then
            Exit Sub
        End If

        If CStr(cmbMoeda.Tag) <> CStr(cmbMoeda.SelectedValue) Then
            cmbMoeda.Tag = cmbMoeda.SelectedValue
            ' Keeps the current bank filter; with no bank selected an empty code is passed, which
            ' goes to the IBAN bank-code comparison.
            PreencheGridFicheiro(If(cmbBancos.SelectedItem Is Nothing, "", CStr(cmbBancos.SelectedValue)), False, FichBanco._ListaVencimentos)
        End If

    End Sub

    ''' <summary>
    ''' Exports exactly the rows now in the grid, so active filters and search results shape the
    ''' spreadsheet. The data comes from each row's line in Tag rather than the cell text.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        If DGBancos.Rows.Count = 0 Then
            MostraMessageBox("Validação", "Não existem registos")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim DtMBanco As New DataTable
        DtMBanco.Columns.Add("Processo", GetType(System.Int32)) '0
        DtMBanco.Columns.Add("Nome", GetType(String)) '1
        DtMBanco.Columns.Add("NIF", GetType(String)) '2
        DtMBanco.Columns.Add("IBAN", GetType(String)) '3
        DtMBanco.Columns.Add("BIC_SWIFT", GetType(String)) '4
        DtMBanco.Columns.Add("Moeda", GetType(String)) '5
        DtMBanco.Columns.Add("Valor_Receber", GetType(String)) '6
        DtMBanco.AcceptChanges()


        For Each DR As DataGridViewRow In DGBancos.Rows
            Dim L As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda = DR.Tag
            DtMBanco.Rows.Add(L._NumeroProcesso, L._NomeFuncionario, L._NIFFuncionario, L._IBANFuncionario,
                              L._BICSWIFTFuncionario, L._Moeda, L._ValorReceber)
            DtMBanco.AcceptChanges()
        Next

        Me.Cursor = Cursors.Default
        SendFile(ExportToNewByteArrayExcel(DtMBanco), "FicheiroBanco_" & cmbMes.GetItemText(cmbMes.SelectedItem) & ".xls", DownloadContentType.MicrosoftExcel)
    End Sub

End Class
