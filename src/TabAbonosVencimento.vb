' Shows one staff member's monthly payroll record (allowances, deductions, totals) for a chosen
' year and month, and offers PDF printouts of the payslip, the yearly payroll sheet and the IRS
' withholding declaration. PopulateForm fills the year list, and the year combo's change handler
' then loads that year's months; the month combo's handler loads the record into the text boxes
' and grids. The Inicio flag and the -1000 Tag values keep these handlers from firing while combos
' are refilled and let the first real selection count as a change. fkPessoal must be set before
' PopulateForm, because every lookup and report is keyed on it.
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarMais.Core.Shared
Imports MembershipRolesProfiles.RGPD
Public Class TabAbonosVencimento
    Inherits UserControlBase
    Implements IConfigureAccess

    ''' <summary>
    ''' DefineAcesso matches this value and NomeDescritivo against each access profile's parent-menu
    ''' and sub-menu descriptions.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Abonos"
        End Get
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' True while combos are being cleared or refilled, so both SelectedValueChanged handlers
    ''' ignore the events this raises.
    ''' </summary>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Month numbers loaded for the selected year, kept so PopulateForm can check whether the
    ''' active payroll month is available.
    ''' </summary>
    Private LMeses As New List(Of Integer)

    ''' <summary>
    ''' Last payroll record loaded; its key is reused for the multi-currency totals.
    ''' </summary>
    Private Venc As DALDTOs.DTOVencimento = Nothing
    Private ServicoVenc As New VencimentosService
    Private ServicoUtilVenc As New UtilVencimentosService

    Private _Docente As Boolean = False
    <ComponentModel.Browsable(False)>
    Public Property fkPessoal As Integer
        Get
            Return _fkPessoal
        End Get
        Set(value As Integer)
            _fkPessoal = value
        End Set
    End Property
    Private _fkPessoal As Integer

    ''' <summary>
    ''' Resets the view and selects the school's active payroll year and month, which loads that
    ''' month's record through the combo handlers.
    ''' </summary>
    Public Sub PopulateForm(Docente As Boolean)

        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        _Docente = Docente
        cmbAno.SelectedItem = Nothing
        cmbMes.SelectedItem = Nothing
        LimpaRegistos()
        PreencheComboAnos()
        Inicio = False
        ' Setting the year raises cmbAno_SelectedValueChanged now that Inicio is False, which
        ' fills cmbMes and LMeses before the month check below.
        cmbAno.SelectedValue = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        Dim MesAExibir As Integer = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        ' Falls back to the last listed month when the active month has no record; e.g. LMeses {1,
        ' 2, 3} with active month 5 shows month 3. With an empty list the active month is kept as
        ' is.
        If LMeses.Contains(MesAExibir) = False Then
            If LMeses.Count > 0 Then MesAExibir = LMeses(LMeses.Count - 1)
        End If
        ' This selection raises cmbMes_SelectedValueChanged, whose Tag is -1000, so the record for
        ' this month is loaded.
        cmbMes.SelectedValue = MesAExibir

        DefineAcesso()
        ' Multi-currency schools show the panel with totals in both currencies instead of the
        ' single total.
        If UserHelper.EscolaMultiMoeda Then
            pnlTotalReceber.Visible = False
            pnlTotalReceberMultiMoeda.Visible = True
        Else
            pnlTotalReceber.Visible = True
            pnlTotalReceberMultiMoeda.Visible = False
        End If
        Label26.Text = UserHelper.EscolaMultiMoedaSiglaMoeda

        'Só vou Permitir Imprimir IRS de RetenÇão na fonte às pessoas de Contabiliadde e Deposito ou de Pessoal 15/11/2019
        If (UserHelper.TipoUtilizadorProgramaInovar_Base) Then
            MenuItemDeclaracaoIRS.Visible = False
            MenuItemDeclaracaoIRSGlobais.Visible = False
        End If

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Writes one personal-data access log entry saying that this person's name, NIF and address
    ''' were read for the IRS withholding printout, tagged with the current user's IP and ids.
    ''' </summary>
    Private Sub SaveRGPD()
        Dim CamposAlterados As List(Of String) = {"Nome", "NIF", "Morada"}.ToList
        Dim _IPAdress As String = UserHelper.LogIPAdress
        Dim cllog As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada({fkPessoal}.ToList)
        Dim LogList As New List(Of RGPD_Log)
        Dim DescConsulta As String = "PE031-Imprimir IRS Retenção na Fonte (Dados Pessoais)"
        LogList.Add(RGPD_Helper.BuildLog(_IPAdress, DescConsulta, cllog, CamposAlterados, UserHelper.TipoUtilizadorProgramaNome,
                                         UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal))
        If LogList.Any Then InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LogList)
    End Sub
    ''' <summary>
    ''' Rebinds the year combo from the years that have payroll data for this person; display text
    ''' and value are both the year.
    ''' </summary>
    Private Sub PreencheComboAnos()

        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer))
        dtAnos.Columns.Add("Valor", GetType(String))

        Dim LAnos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaConsultarVencimento(UserHelper.IDDaEscola, fkPessoal)
        For x As Integer = 0 To LAnos.Count - 1
            dtAnos.Rows.Add(LAnos(x), LAnos(x))
        Next

        dtAnos.AcceptChanges()
        FillCombo(cmbAno, dtAnos, "Valor", "ID")
        ' A sentinel that no real year can match, so the first selected year counts as a change.
        cmbAno.Tag = -1000
        cmbAno.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Rebinds the month combo for the given year from a dictionary of month number to display
    ''' text, and mirrors the keys into LMeses.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal Ano As Integer)

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer))
        dtMeses.Columns.Add("Valor", GetType(String))

        Dim dic As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaConsultarVencimento(UserHelper.IDDaEscola, Ano, fkPessoal)
        LMeses.Clear()
        For Each item In dic.Keys
            dtMeses.Rows.Add(item, dic(item))
            LMeses.Add(item)
        Next

        dtMeses.AcceptChanges()
        FillCombo(cmbMes, dtMeses, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        ' Resetting Tag to -1000 makes the next selected month load its record even when its
        ' number matches the month shown for the previous year.
        cmbMes.Tag = -1000

    End Sub
    ''' <summary>
    ''' Reloads the months whenever a real year is chosen; cmbAno.Tag stays -1000 here, so the
    ''' comparison passes for every year. Inicio is raised during the reload so clearing and
    ''' rebinding cmbMes do not trigger a record load.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Inicio Or cmbAno.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
            Inicio = True
            PreencheComboMeses(CInt(cmbAno.SelectedValue))
            Inicio = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the record only when both a year and a month are selected and the month differs from
    ''' the one last loaded, which is kept in cmbMes.Tag.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Inicio Or cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Then Exit Sub
        If CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
            Me.cmbMes.Tag = Me.cmbMes.SelectedValue
            PreencheVencimento(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
        End If
    End Sub
    ''' <summary>
    ''' Blanks every displayed field and both grids, including the multi-currency totals, so no
    ''' value from a previous month stays on screen.
    ''' </summary>
    Private Sub LimpaRegistos()
        txtVinculo.Text = ""
        txtIndice.Text = ""
        txtActividade.Text = ""
        txtVencimentoBase.Text = ""
        txtHorario.Text = ""
        txtHorarioCompleto.Text = ""
        txtVencimento.Text = ""
        Clear(DGAbonos)
        Clear(DGDescontos)
        txtValorTotal_Abonos.Text = ""
        txtValorTotal_Descontos.Text = ""
        txtTotalReceber.Text = ""
        txtObservacoes.Text = ""
        txtTotalReceberEuro.Text = ""
        txtTotalReceberMT.Text = ""
    End Sub
    ''' <summary>
    ''' Fetches the payroll record for this person, year and month and copies its header values,
    ''' allowance rows and deduction rows into the form.
    ''' </summary>
    Private Sub PreencheVencimento(ByVal Ano As Integer, ByVal Mes As Integer)

        Me.Cursor = Cursors.WaitCursor
        LimpaRegistos()
        Venc = ServicoVenc.DaVencimentoFuncionarioParaConsulta(UserHelper.IDDaEscola, fkPessoal, Ano, Mes)
        txtVinculo.Text = Venc.Vencimentos_DadosFunc.Nome_Vinculo
        txtIndice.Text = Venc.Vencimentos_DadosFunc.Indice_Vencimento
        txtActividade.Text = Venc.Vencimentos_DadosFunc.Actividade_Vencimentos
        txtVencimentoBase.Text = Venc.Vencimentos_DadosFunc.Vencimentos_Base
        txtHorario.Text = Venc.Vencimentos_DadosFunc.Horario_Semanal
        txtHorarioCompleto.Text = Venc.Vencimentos_DadosFunc.Horario_Completo
        txtVencimento.Text = Venc.Vencimentos_DadosFunc.Vencimento_Horario
        txtValorTotal_Abonos.Text = Venc.Vencimentos_DadosFunc.Total_Abonos
        txtValorTotal_Descontos.Text = Venc.Vencimentos_DadosFunc.Total_Descontos
        txtTotalReceber.Text = Venc.Vencimentos_DadosFunc.Total_Receber
        txtObservacoes.Text = Venc.Vencimentos_DadosFunc.Observacoes_Vencimento

        For Each a In Venc.Vencimentos_Abonos
            DGAbonos.Rows.Add(a.Classificacao_Economica, a.Nome_Abono, a.Valor_Abono, " ")
        Next

        For Each d In Venc.Vencimentos_Descontos
            Dim Abreviatura_Desconto As String = d.Abreviatura_Desconto
            ' A deduction with a non-blank observation shows it after its abbreviation, e.g.
            ' abbreviation "X" with observation "Y" becomes "X Y". The full deduction name goes
            ' into the tooltip of the row just added.
            If Trim(d._ObservacoesVencDesconto) <> "" Then
                Abreviatura_Desconto &= " " & d._ObservacoesVencDesconto
            End If

            DGDescontos.Rows.Add(Abreviatura_Desconto, d.Valor_Desconto, " ")
            LastRow(DGDescontos).Cells.Item(0).ToolTipText = d.Nome_Desconto
        Next

        'Se a escola é MultiMoeda convertemos o total do Vencimento e mostramos a Moeda estrangeira que iro receber
        If UserHelper.EscolaMultiMoeda Then
            ' Item1 fills the euro total box and Item2 the other-currency box, each formatted to
            ' two decimal places.
            Dim Valores As Tuple(Of Double, Double) = New VencimentoMultiMoedaService().GetValoresReceberDoVencimento(Venc.Vencimentos_DadosFunc.PK_Vencimento, fkPessoal)

            txtTotalReceberEuro.Text = Utils.FormatarTexto2CasaDecimais(Valores.Item1)
            txtTotalReceberMT.Text = Utils.FormatarTexto2CasaDecimais(Valores.Item2)
        End If

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' A year is required before the print menu opens; each menu item then checks what it needs
    ''' itself.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        If cmbAno.SelectedItem Is Nothing Then MostraMessageBox("Impressões", "Ano inválido.") : Exit Sub
        ContextMenu1.Show(btnImprimir, New Point(10, 25))
    End Sub
    Private Sub DefineAcesso()
        Dim Acessos As DALDTOs.configuracaodeAcesso

        ' A profile entry is looked up only for users who are neither of the Inovar program type
        ' nor of the municipal portal.
        If Not UserHelper.TipoUtilizadorProgramaInovar AndAlso Not UserHelper.PortalMunicipio Then
            Acessos = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso
                                                                   x.DescSubMenu = Me.NomeDescritivo)
        End If
    End Sub
    ''' <summary>
    ''' Payslip for the selected month; needs a month and passes both its number and its displayed
    ''' text, along with the school's details and the teaching-staff flag set by PopulateForm.
    ''' </summary>
    Private Sub MenuItemReciboVencimento_Click(sender As Object, e As EventArgs) Handles MenuItemReciboVencimento.Click
        If cmbMes.SelectedItem Is Nothing Then MostraMessageBox("Impressões", "Mês inválido.") : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        PE030.GeraMapa(UserHelper.IDDaEscola, fkPessoal, cmbAno.SelectedValue, CInt(cmbMes.SelectedValue), cmbMes.GetItemText(cmbMes.SelectedItem), UserHelper.EscolaNomeEscolaImpressao, UserHelper.EscolaMoradaEscola, UserHelper.EscolaCodigoPostalEscola,
                       UserHelper.EscolaTelefoneEscola, UserHelper.EscolaFaxEscola, UserHelper.EscolaEmailEscola, UserHelper.EscolaNIFEscola, UserHelper.LogotiposRelatoriosDataTable, False, False,
                       UserHelper.EscolaMultiMoeda, False, True, UserHelper.EscolaCodigoEscolaMISI, UserHelper.EscolaPortuguesaAngola, _Docente, UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage())
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Yearly payroll sheet for this person; only the first table returned is used, and an empty
    ''' list or a null stream shows a no-data message instead of sending the file.
    ''' </summary>
    Private Sub MenuItemFichaVencimentos_Click(sender As Object, e As EventArgs) Handles MenuItemFichaVencimentos.Click
        If cmbAno.SelectedItem Is Nothing Then MostraMessageBox("Impressões", "Ano inválido.") : Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim Ano As Integer = cmbAno.SelectedValue
        Dim Msg As String = ""
        Dim LDt As List(Of DataTable) = New ImpressoesServiceNew2().ImprimirMapa032(UserHelper.IDDaEscola, Ano, {fkPessoal}.ToList, True, False)
        If LDt.Count = 0 Then
            ' The cursor is restored on every exit path, so it does not stay on wait after the
            ' message.
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Exit Sub
        End If

        Dim Escola As String = FazTexto(UserHelper.EscolaNomeEscolaImpressao)
        Dim Morada As String = FazTexto(UserHelper.EscolaMoradaEscola)
        Dim CodPost As String = FazTexto(UserHelper.EscolaCodigoPostalEscola)
        Dim Telefone As String = UserHelper.EscolaTelefoneEscola
        Dim Fax As String = UserHelper.EscolaFaxEscola
        Dim Email As String = UserHelper.EscolaEmailEscola
        Dim Tabela As DataTable = UserHelper.LogotiposRelatoriosDataTable

        Dim MapaStream As Stream = PE321.GearMapa(Ano, LDt(0), Escola, Morada, CodPost, Telefone, Fax, Email, Tabela)

        If MapaStream IsNot Nothing Then
            SendFile(MapaStream, "FichaVencimentos.pdf")
        Else
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Exit Sub
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub MenuItemDeclaracaoIRS_Click(sender As Object, e As EventArgs) Handles MenuItemDeclaracaoIRS.Click
        If cmbAno.SelectedItem Is Nothing Then MostraMessageBox("Impressões", "Ano inválido.") : Exit Sub
        ImprimeDeclaracaoIRS(False)
    End Sub
    ''' <summary>
    ''' Builds the IRS withholding declaration for the selected year; ComValoresGlobais tells the
    ''' two menu items apart.
    ''' </summary>
    Private Sub ImprimeDeclaracaoIRS(ComValoresGlobais As Boolean)
        Dim Ano As Integer = cmbAno.SelectedValue
        ' For non-teaching auxiliary and teacher user types, only years before the current
        ' calendar year can be printed.
        If UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente OrElse UserHelper.TipoUtilizadorProgramaProfessor Then
            If Ano = DateTime.Now.Year Then
                MyMsg.W("Ainda não é possivel imprimir este relatório (apenas disponivel para anos anteriores a " & Date.Now.Year & ").")
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The data-access log is written before the report is built, so it is recorded even when
        ' no report comes back.
        SaveRGPD()

        Dim NIFEscola = UserHelper.EscolaNIFEscola
        Dim NomeEscola = UserHelper.EscolaNomeEscola
        Dim _LogIPAdress = UserHelper.LogIPAdress

        Dim Escola As String = FazTexto(UserHelper.EscolaNomeEscolaImpressao)
        Dim Morada As String = FazTexto(UserHelper.EscolaMoradaEscola)
        Dim CodPost As String = FazTexto(UserHelper.EscolaCodigoPostalEscola)
        Dim Telefone As String = UserHelper.EscolaTelefoneEscola
        Dim Fax As String = UserHelper.EscolaFaxEscola
        Dim Email As String = UserHelper.EscolaEmailEscola
        Dim Tabela As DataTable = UserHelper.LogotiposRelatoriosDataTable

        Dim MapaByte As Byte() = PE311.GeraMapa(UserHelper.IDDaEscola, Ano, fkPessoal, Escola, Morada, CodPost, Telefone, Fax, Email, _
                                NIFEscola, NomeEscola, Tabela, ComValoresGlobais, _LogIPAdress, False)


        ' A null result means there was nothing to print, so a message is shown instead of a file.
        If MapaByte IsNot Nothing Then
            SendFile(MapaByte, "IRSRetencaoNaFonte.pdf")
        Else
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItemDeclaracaoIRSGlobais_Click(sender As Object, e As EventArgs) Handles MenuItemDeclaracaoIRSGlobais.Click
        If cmbAno.SelectedItem Is Nothing Then MostraMessageBox("Impressões", "Ano inválido.") : Exit Sub
        ImprimeDeclaracaoIRS(True)
    End Sub
End Class
