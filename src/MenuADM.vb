Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

''' <summary>
''' The Vencimentos menu's ADM tab: the month's ADM file. Its lines are added and edited in JADM
''' and deleted here; the file is generated in JFicheiroADM with the service code given here. The
''' chosen month and its lines go to the ADM reports; choosing a line raises PessoalSelecionadoChanged.
''' </summary>
Public Class MenuADM
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Raised with the _FKPessoal of the line clicked in the grid. Header-row clicks do not raise
    ''' it.
    ''' </summary>
    Public Event PessoalSelecionadoChanged(ByVal IDFuncionario As Integer)

    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtCodigoServico As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGListaFicheirosADM As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents btNovoFicheiroADM As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagarFicheiroADM As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btGerarFicheiro As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lbTotais As Gizmox.WebGUI.Forms.Label

    ''' <summary>
    ''' FichADM holds the file loaded by PreencheADM for the chosen year and month. The header save,
    ''' new line, line editor and file generation all read it.
    ''' </summary>
    Private sADM As New ADMService
    Private ServicoUtilVenc As New UtilVencimentosService
    Private FichADM As New DTOFicheiroADM
    ''' <summary>
    ''' Set per month by PreencheADM. When true, the new and delete buttons are disabled and JADM
    ''' opens locked.
    ''' </summary>
    Private Bloqueado As Boolean = False
    ''' <summary>
    ''' True while PopulateForm fills and positions the combos, so their change events do not reload
    ''' the list at each step.
    ''' </summary>
    Private Inicio As Boolean = True

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "ADM"
        End Get
    End Property

    Public Sub New()
        Dim y = 10
        ' The label at X 360 ("Cód. Serviço") gets width 75, and the others get 35.
        For Each c In {New With {.T = "Ano", .X = 10}, New With {.T = "Mês", .X = 150}, New With {.T = "Cód. Serviço", .X = 360}}
            Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = c.T, .Location = New Point(c.X, y + 2), .Size = New Size(If(c.X = 360, 75, 35), 23)})
        Next
        cmbAno = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbAno", .Location = New Point(50, y), .Size = New Size(80, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        cmbMes = New Gizmox.WebGUI.Forms.ComboBox With {.Name = "cmbMes", .Location = New Point(190, y), .Size = New Size(150, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        txtCodigoServico = New Gizmox.WebGUI.Forms.TextBox With {.Name = "txtCodigoServico", .Location = New Point(440, y), .Size = New Size(70, 21), .MaxLength = 6}
        btNovoFicheiroADM = New Gizmox.WebGUI.Forms.Button With {.Name = "btNovoFicheiroADM", .Text = "Nova Linha", .Location = New Point(530, y - 2), .Size = New Size(100, 24)}
        btApagarFicheiroADM = New Gizmox.WebGUI.Forms.Button With {.Name = "btApagarFicheiroADM", .Text = "Apagar Linha", .Location = New Point(635, y - 2), .Size = New Size(100, 24)}
        btGerarFicheiro = New Gizmox.WebGUI.Forms.Button With {.Name = "btGerarFicheiro", .Text = "Gerar Ficheiro", .Location = New Point(740, y - 2), .Size = New Size(110, 24)}
        DGListaFicheirosADM = New Gizmox.WebGUI.Forms.DataGridView With {.Name = "DGListaFicheirosADM", .Location = New Point(10, 42), .Size = New Size(960, 280), .AllowUserToAddRows = False, .RowHeadersVisible = False, .ReadOnly = True,
                                                                         .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
        ' The column order must match the order of the values passed to Rows.Add in PreencheADM.
        For Each c In {"Processo", "Nome", "NIF", "NUB", "Ano/Mês", "Mov.", "FF", "Remuneração", "Desconto"}
            DGListaFicheirosADM.Columns.Add(c, c)
        Next
        lbTotais = New Gizmox.WebGUI.Forms.Label With {.Location = New Point(10, 327), .Size = New Size(700, 23), .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
        Controls.AddRange(New System.Windows.Forms.Control() {cmbAno, cmbMes, txtCodigoServico, btNovoFicheiroADM, btApagarFicheiroADM, btGerarFicheiro, DGListaFicheirosADM, lbTotais})
    End Sub

    ''' <summary>Offers the payroll years and months, selects the active month and lists its ADM file.</summary>
    Public Sub PopulateForm()
        Inicio = True
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer)) : dtAnos.Columns.Add("Valor", GetType(String))
        For Each a In ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola) : dtAnos.Rows.Add(a, a) : Next
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")
        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer)) : dtMeses.Columns.Add("Valor", GetType(String))
        For m = 1 To 12 : dtMeses.Rows.Add(m, ServicoUtilVenc.DaNomeMesVencimento(m, False, False)) : Next
        Gui.FillCombo(cmbMes, dtMeses, "Valor", "ID")
        cmbAno.SelectedValue = UserHelper.VencimentosAnoActivo
        ' The active month may be an additional month. It is mapped to its normal month because
        ' the month combo only holds 1 to 12.
        cmbMes.SelectedValue = UtilVencimentosService.GetMesNormalDoMesAdicional(UserHelper.VencimentosMesActivo)
        Inicio = False
        ' One reload after both combos are set, instead of one for each change event.
        PreencheADM()
    End Sub

    ''' <summary>Lists the chosen month's ADM file and its totals, and hands them to the ADM reports.</summary>
    Private Sub PreencheADM()
        ' The grid and totals are cleared first. With no year or month selected the tab then shows
        ' empty, while FichADM and Bloqueado keep their previous values.
        DGListaFicheirosADM.Rows.Clear()
        lbTotais.Text = ""
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim Ano = CInt(cmbAno.SelectedValue), Mes = CInt(cmbMes.SelectedValue)
        ' A locked year/month turns off adding and deleting lines below, and makes AbreLinha open
        ' lines read-only.
        Bloqueado = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
        FichADM = sADM.DaFicheiroADM(UserHelper.IDDaEscola, Ano, Mes)
        txtCodigoServico.Text = FichADM._CodigoServico
        For Each L In FichADM._FicheiroADMValores
            ' Rows.Add returns the new row's index. The line is kept in its Tag, and click,
            ' double-click and delete read the line back from there.
            Dim i = DGListaFicheirosADM.Rows.Add(L._NumeroProcesso, L._NomeBeneficiario, L._NIFBeneficiario, L._NUBBeneficiario, L._AnoMesReporte, L._TipoMovimento, L._FonteFinanciamento,
                                                 Utils.FormatarTexto2CasaDecimais(L._RemuneracaoFinal), Utils.FormatarTexto2CasaDecimais(L._DescontoFinal))
            DGListaFicheirosADM.Rows(i).Tag = L
        Next
        ' The totals sum the unrounded values of each line and are formatted only at the end. They
        ' can therefore differ slightly from adding up the displayed cells.
        lbTotais.Text = "Beneficiários: " & FichADM._FicheiroADMValores.Count & "   Remuneração: " & Utils.FormatarTexto2CasaDecimais(FichADM._FicheiroADMValores.Sum(Function(x) x._RemuneracaoFinal)) &
                        "   Desconto: " & Utils.FormatarTexto2CasaDecimais(FichADM._FicheiroADMValores.Sum(Function(x) x._DescontoFinal))
        ' Only new and delete follow the lock. The generate button stays enabled for a locked
        ' month.
        btNovoFicheiroADM.Enabled = Not Bloqueado
        btApagarFicheiroADM.Enabled = Not Bloqueado
        ' The reports receive the same year, month and list that the grid shows.
        ReportingHelper.Reporting_MenuADM_AnoSeleccionado = Ano
        ReportingHelper.Reporting_MenuADM_MesSeleccionado = Mes
        ReportingHelper.Reporting_MenuADM_Listagem = FichADM._FicheiroADMValores
    End Sub

    Private Sub cmbAnoMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged, cmbMes.SelectedValueChanged
        If Not Inicio Then PreencheADM()
    End Sub

    ''' <summary>Saves the file's header with the service code given and the school's NIF as it is now, so its lines have a file to belong to.</summary>
    Private Sub GravaCabecalho()
        ' The code is trimmed before saving, so spaces typed around it are not stored.
        FichADM._CodigoServico = Trim(txtCodigoServico.Text)
        FichADM._NIPCEscola = UserHelper.EscolaNIFEscola
        sADM.GravaRegistoFicheiroADM(UserHelper.IDDaEscola, FichADM, UserHelper.LogUtilizadorIP)
    End Sub

    Private Sub AbreLinha(L As DTOLinhaFicheiroADM)
        ' Year and month come from the loaded file, not from the combos, so they match the file
        ' the line belongs to.
        Dim J As New JADM With {.AnoVencimento = FichADM._Ano, .MesVencimento = FichADM._Mes}
        ' Any save in JADM, new or edited, reloads the whole month's list and totals.
        AddHandler J.GravouDados, Sub(NovoRegisto As Boolean, Linha As DTOLinhaFicheiroADM) PreencheADM()
        J.PopulateForm(FichADM._PKFicheiroADM, L)
        If Bloqueado Then J.BloquearDados()
        J.ShowDialog()
    End Sub

    Private Sub btNovoFicheiroADM_Click(sender As Object, e As EventArgs) Handles btNovoFicheiroADM.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        ' The header is written only while the file has no key, that is, before its first line
        ' exists.
        If FichADM._PKFicheiroADM = 0 Then GravaCabecalho()
        ' A new line's report period is the file's year followed by its normal month padded to two
        ' digits. For example, month 3 becomes "03" after the year.
        AbreLinha(New DTOLinhaFicheiroADM With {._AnoMesReporte = FichADM._Ano & Format(UtilVencimentosService.GetMesNormalDoMesAdicional(FichADM._Mes), "00")})
    End Sub

    Private Sub DGListaFicheirosADM_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaFicheirosADM.CellClick
        ' Row index -1 is the header row. The Tag is cast to a line to get the staff key.
        If e.RowIndex <> -1 Then RaiseEvent PessoalSelecionadoChanged(CType(DGListaFicheirosADM.Rows(e.RowIndex).Tag, DTOLinhaFicheiroADM)._FKPessoal)
    End Sub

    Private Sub DGListaFicheirosADM_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaFicheirosADM.CellDoubleClick
        If e.RowIndex <> -1 Then AbreLinha(DGListaFicheirosADM.Rows(e.RowIndex).Tag)
    End Sub

    Private Sub btApagarFicheiroADM_Click(sender As Object, e As EventArgs) Handles btApagarFicheiroADM.Click
        If DGListaFicheirosADM.CurrentRow Is Nothing Then Exit Sub
        ' The line is taken from the row's Tag at click time. The delete runs only if Yes is
        ' pressed in the box that follows.
        Dim L As DTOLinhaFicheiroADM = DGListaFicheirosADM.CurrentRow.Tag
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Ficheiro ADM", .ConteudoMensagem = "Apagar a linha de " & L._NomeBeneficiario & "?"}
        AddHandler msg.BotaoSimClicked, Sub()
                                            sADM.ApagaLinhaFicheiroADM(L._PKLinhaFicheiroADM, UserHelper.LogUtilizadorIP)
                                            ' The list is reloaded after the delete so that the
                                            ' grid, totals and report data no longer hold the
                                            ' removed line.
                                            PreencheADM()
                                        End Sub
        msg.ShowDialog()
    End Sub

    Private Sub btGerarFicheiro_Click(sender As Object, e As EventArgs) Handles btGerarFicheiro.Click
        ' Nothing is generated when the loaded file has no lines.
        If FichADM._FicheiroADMValores.Count = 0 Then Exit Sub
        ' The header is saved again before generating. The service code currently typed is then
        ' stored with the file being generated.
        GravaCabecalho()
        ' The month name shown in the combo is passed along with the file's year and month.
        Dim J As New JFicheiroADM With {.AnoVencimento = FichADM._Ano, .MesVencimento = FichADM._Mes, .NomeMesVencimento = cmbMes.Text}
        J.PopulateForm(FichADM)
        J.ShowDialog()
    End Sub

End Class
