' Edits one line of an ADSE file, splitting remuneration, the beneficiary desconto and the
' employer contribution over three financing-source groups (111, 123, 242) plus a final total. The
' caller sets AnoVencimento, MesVencimento, linhaFicheiro and pkFicheiroADSE and then calls
' PopulateForm, which copies the line into the boxes while change warnings and the transfer
' handler are held off. Enter in a remuneration box recomputes amounts from TaxaADSE or
' TaxaEntidade, and VerificaExistemDiferencas then compares each total with the sum of its parts.
' BtGravar_Click validates the boxes, and Gravar writes them back into the same linhaFicheiro,
' saves it through ADSEService, closes the form and raises GravouDados. The correction button
' moves a difference into one source and saves the same way.
Imports Gizmox.WebGUI.Forms
Imports InovarServices

Partial Public Class JADSE
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Grupo and NomeDescritivo are the keys DefineAcesso uses to find this form's access profile,
    ''' and they also feed the default confp.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "ADSE"
        End Get
    End Property

#Region "Eventos"
    ''' <summary>
    ''' Raised at the end of Gravar, after the form is closed. It carries whether the line was new
    ''' when the form opened, and the saved DTO, whose PK_LinhaFicheiroADSE now holds the key
    ''' returned by the save.
    ''' </summary>
    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As DALDTOs.DTOLinhaFicheiroADSE)
#End Region

#Region "Variáveis Globais"
    ''' <summary>
    ''' Year and month of the salary run. They must be set before PopulateForm, because every
    ''' fund-code lookup, the rate lookups in txtProcesso_EnterKeyDown and the correction call
    ''' depend on them.
    ''' </summary>
    Public AnoVencimento As Integer
    Public MesVencimento As Integer
    ''' <summary>
    ''' Beneficiary and employer rates, held as fractions. Every desconto and contribution
    ''' calculation multiplies by them, so a 0 here yields zero amounts.
    ''' </summary>
    Private TaxaADSE As Double = 0
    Private TaxaEntidade As Double = 0
    ''' <summary>
    ''' True only while PopulateForm runs, so cmbTransferencia_SelectedValueChanged ignores the
    ''' selection made by code.
    ''' </summary>
    Private Inicio As Boolean = False
    ''' <summary>
    ''' Set in PopulateForm from the line's key. Gravar uses it to decide whether the rates are
    ''' written, and passes it to GravouDados.
    ''' </summary>
    Private NovoRegisto As Boolean = False
    ''' <summary>
    ''' Default access settings, used until DefineAcesso replaces them. VerificaExistemDiferencas
    ''' reads PEditar from whichever object is current.
    ''' </summary>
    Private confp As New DALDTOs.configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
    Dim dirtyWarning As New WarningOnDirty()
#End Region

#Region "Services"
    ''' <summary>
    ''' These instances live as long as the form. ADSEService saves and corrects, PessoalService
    ''' reads and updates the employee, and UtilVencimentosService supplies the rates.
    ''' </summary>
    Dim ServicoADSE As New InovarServices.Pessoal.ADSEService
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Dim ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
#End Region

#Region "Propriedades"
    ''' <summary>
    ''' The line being edited. PopulateForm reads it and Gravar writes into this same object before
    ''' saving, so a caller holding the reference sees the edited values.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property linhaFicheiro() As DALDTOs.DTOLinhaFicheiroADSE

    ''' <summary>
    ''' Key of the parent file, passed unchanged to GravaLinhaFicheiroADSE.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property pkFicheiroADSE() As Integer
#End Region

    ''' <summary>
    ''' Must run after the properties above are set; with linhaFicheiro left as Nothing, the first
    ''' read of it below fails.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        ' Inicio and the disabled dirty warnings cover every write the code makes below, and both
        ' are reset at the end. The filled form therefore starts out unchanged, and the transfer
        ' handler does not react to the loading.
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' Access must be decided before VerificaExistemDiferencas runs at the end, because the
        ' correction button's visibility reads confp.PEditar.
        DefineAcesso()

        ' The group titles show the fund codes for the current year, and for 123 also the month.
        ' CalculaQuota, CalculaContribuicao and Gravar call the same lookups to recognise a fund,
        ' so the titles match what those methods compute.
        GBFF111.Text = " Fonte Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
        GBFF123.Text = " Fonte Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
        GBFF242.Text = " Fonte Financiamento " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)

        ' Identification and reporting boxes take positive integers, while every amount box below
        ' accepts signed decimals.
        txtProcesso.Validator = Utils.PositiveInteger
        txtNIF.Validator = Utils.PositiveInteger
        txtAnoReporte.Validator = Utils.PositiveInteger
        txtMesReporte.Validator = Utils.PositiveInteger
        txtNIPCTransferencia.Validator = Utils.PositiveInteger

        txtRemuneracao111.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRemuneracao111Entidade.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtRemuneracao123.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRemuneracao123Entidade.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtRemuneracao242.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRemuneracao242Entidade.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtRemuneracao.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRemuneracaoEntidade.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtDesconto111.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDesconto123.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDesconto242.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtDesconto.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtContribuicao111.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtContribuicao123.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtContribuicao242.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtContribuicao.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' The difference label starts empty; for a new line it stays empty until a recalculation
        ' fills it.
        lbDiferencas.Text = ""

        ' Both combos must be filled before SelectedValue is set from the line below, otherwise
        ' there is no item for the assignment to match.
        PreencheComboTipoMovimento()
        PreencheComboTransferencia()

        ' A key of 0 marks a line not yet saved.
        NovoRegisto = (linhaFicheiro.PK_LinhaFicheiroADSE = 0)

        txtProcesso.Text = linhaFicheiro.Numero_Processo
        txtNome.Text = linhaFicheiro.Nome_Beneficiario
        txtNIF.Text = linhaFicheiro.NIF_Beneficiario
        txtNUB.Text = linhaFicheiro.NUB_Beneficiario
        txtNISS.Text = linhaFicheiro.NISS_Beneficiario
        ' A blank or whitespace-only NCGA is shown as an empty box.
        txtNCGA.Text = If(Trim(linhaFicheiro.NCGA_Beneficiario) = "", "", linhaFicheiro.NCGA_Beneficiario)
        ' AnoMes_Reporte holds the year and then the month in six characters. The first four go to
        ' the year box and characters five and six to the month box, and Gravar joins them back in
        ' that order.
        txtAnoReporte.Text = Mid(linhaFicheiro.AnoMes_Reporte, 1, 4)
        txtMesReporte.Text = Mid(linhaFicheiro.AnoMes_Reporte, 5, 2)
        cmbTipoMovimento.SelectedValue = linhaFicheiro.Tipo_Movimento
        cmbTransferencia.SelectedValue = linhaFicheiro.Tipo_Transferencia
        txtNIPCTransferencia.Text = linhaFicheiro.NIPC_Transferencia
        txtDataTransferencia.Text = linhaFicheiro.Data_Transferencia
        ' Set directly here because Inicio keeps the combo handler from doing it.
        GBTransferencia.Visible = (linhaFicheiro.Tipo_Transferencia <> 0)

        txtRemuneracao111.Text = linhaFicheiro.Remun111_Valor
        txtRemuneracao123.Text = linhaFicheiro.Remun123_Valor
        txtRemuneracao242.Text = linhaFicheiro.Remun242_Valor
        txtRemuneracao.Text = linhaFicheiro.Remuneracao_Final
        txtDesconto111.Text = linhaFicheiro.Desconto111_Valor
        txtDesconto123.Text = linhaFicheiro.Desconto123_Valor
        txtDesconto242.Text = linhaFicheiro.Desconto242_Valor
        txtDesconto.Text = linhaFicheiro.Desconto_Final
        txtRemuneracao111Entidade.Text = linhaFicheiro.Remun111_Entidade
        txtContribuicao111.Text = linhaFicheiro.Contrib111_Valor
        txtRemuneracao123Entidade.Text = linhaFicheiro.Remun123_Entidade
        txtContribuicao123.Text = linhaFicheiro.Contrib123_Valor
        txtRemuneracao242Entidade.Text = linhaFicheiro.Remun242_Entidade
        txtContribuicao242.Text = linhaFicheiro.Contrib242_Valor
        txtRemuneracaoEntidade.Text = linhaFicheiro.Remun_Entidade
        txtContribuicao.Text = linhaFicheiro.Contribuicao_Final
        ' An existing line reuses the rates stored with it. For a new line the rates stay as
        ' loaded until a process lookup in txtProcesso_EnterKeyDown replaces them.
        TaxaADSE = linhaFicheiro.Taxa_Beneficiario
        TaxaEntidade = linhaFicheiro.Taxa_Entidade

        ' The process number can only be changed on a new line, since it drives the employee
        ' lookup.
        txtProcesso.Enabled = (linhaFicheiro.PK_LinhaFicheiroADSE = 0)

        ' Only saved lines are checked here; a new line is first checked on its first
        ' recalculation.
        If linhaFicheiro.PK_LinhaFicheiroADSE <> 0 Then VerificaExistemDiferencas()

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Recomputes the desconto of fund FF by matching FF against the three fund codes, then
    ''' rebuilds the total remuneration and total desconto from all three boxes. The total desconto
    ''' comes from the summed remuneration, not from the sum of the parts. With TaxaADSE 0.035 and
    ''' 100.10 in both 111 and 123, each part is Arredonda(3.5035, 2) while the total is
    ''' Arredonda(7.007, 2), so parts and total can disagree by a cent, which
    ''' VerificaExistemDiferencas then shows.
    ''' </summary>
    Private Sub CalculaQuota(ByVal FF As Integer)
        Dim R111 As Double = 0
        Dim R123 As Double = 0
        Dim R242 As Double = 0

        ' Only the matching fund's desconto box is rewritten; the other two keep their values,
        ' even values typed by hand.
        Select Case FF
            Case InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
                If IsNumeric(txtRemuneracao111.Text) Then R111 = CDbl(txtRemuneracao111.Text)
                txtDesconto111.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R111 * TaxaADSE, 2)
            Case InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
                If IsNumeric(txtRemuneracao123.Text) Then R123 = CDbl(txtRemuneracao123.Text)
                txtDesconto123.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R123 * TaxaADSE, 2)
            Case InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
                If IsNumeric(txtRemuneracao242.Text) Then R242 = CDbl(txtRemuneracao242.Text)
                txtDesconto242.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R242 * TaxaADSE, 2)
        End Select

        ' All three boxes are read again because the Select Case above read at most one of them. A
        ' non-numeric box counts as 0.
        If IsNumeric(txtRemuneracao111.Text) Then R111 = CDbl(txtRemuneracao111.Text)
        If IsNumeric(txtRemuneracao123.Text) Then R123 = CDbl(txtRemuneracao123.Text)
        If IsNumeric(txtRemuneracao242.Text) Then R242 = CDbl(txtRemuneracao242.Text)

        txtRemuneracao.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R111 + R123 + R242, 2)
        txtDesconto.Text = InovarServices.GLOBAL_.UtilService.Arredonda((R111 + R123 + R242) * TaxaADSE, 2)

        VerificaExistemDiferencas()
    End Sub

    ''' <summary>
    ''' Same scheme as CalculaQuota for the employer side. The matched fund's contribution is its
    ''' entity remuneration box times TaxaEntidade, and the total entity remuneration and total
    ''' contribution are rebuilt from the three entity boxes.
    ''' </summary>
    Private Sub CalculaContribuicao(ByVal FF As Integer)
        Dim R111 As Double = 0
        Dim R123 As Double = 0
        Dim R242 As Double = 0

        Select Case FF
            Case InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
                If IsNumeric(txtRemuneracao111Entidade.Text) Then R111 = CDbl(txtRemuneracao111Entidade.Text)
                txtContribuicao111.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R111 * TaxaEntidade, 2)
            Case InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
                If IsNumeric(txtRemuneracao123Entidade.Text) Then R123 = CDbl(txtRemuneracao123Entidade.Text)
                txtContribuicao123.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R123 * TaxaEntidade, 2)
            Case InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
                If IsNumeric(txtRemuneracao242Entidade.Text) Then R242 = CDbl(txtRemuneracao242Entidade.Text)
                txtContribuicao242.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R242 * TaxaEntidade, 2)
        End Select

        If IsNumeric(txtRemuneracao111Entidade.Text) Then R111 = CDbl(txtRemuneracao111Entidade.Text)
        If IsNumeric(txtRemuneracao123Entidade.Text) Then R123 = CDbl(txtRemuneracao123Entidade.Text)
        If IsNumeric(txtRemuneracao242Entidade.Text) Then R242 = CDbl(txtRemuneracao242Entidade.Text)

        txtRemuneracaoEntidade.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R111 + R123 + R242, 2)
        txtContribuicao.Text = InovarServices.GLOBAL_.UtilService.Arredonda((R111 + R123 + R242) * TaxaEntidade, 2)

        VerificaExistemDiferencas()
    End Sub

    ''' <summary>
    ''' Recomputes only the total desconto from the typed total remuneration. The per-fund boxes are
    ''' left alone, so a total that no longer equals their sum shows up as a difference.
    ''' </summary>
    Private Sub CalculaQuotaFinal()
        Dim R As Double = 0
        If IsNumeric(txtRemuneracao.Text) Then R = CDbl(txtRemuneracao.Text)
        txtDesconto.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R * TaxaADSE, 2)
        VerificaExistemDiferencas()
    End Sub

    ''' <summary>
    ''' Employer counterpart of CalculaQuotaFinal, using txtRemuneracaoEntidade and TaxaEntidade.
    ''' </summary>
    Private Sub CalculaContribuicaoFinal()
        Dim R As Double = 0
        If IsNumeric(txtRemuneracaoEntidade.Text) Then R = CDbl(txtRemuneracaoEntidade.Text)
        txtContribuicao.Text = InovarServices.GLOBAL_.UtilService.Arredonda(R * TaxaEntidade, 2)
        VerificaExistemDiferencas()
    End Sub

    ''' <summary>
    ''' Compares each total with the sum of its three parts, both passed through Arredonda with 2,
    ''' and writes a message naming whichever differ. Example: a desconto total of 7.01 with parts
    ''' 3.50, 3.50 and 0 gives a DiferencaDesconto of 0.01; if the contribution difference is zero,
    ''' only the desconto sentence is shown. Non-numeric boxes count as 0.
    ''' </summary>
    Private Sub VerificaExistemDiferencas()
        Dim Desc As Double = 0
        Dim Desc111 As Double = 0
        Dim Desc123 As Double = 0
        Dim Desc242 As Double = 0
        Dim Contrib As Double = 0
        Dim Contrib111 As Double = 0
        Dim Contrib123 As Double = 0
        Dim Contrib242 As Double = 0

        If IsNumeric(txtDesconto.Text) Then Desc = CDbl(txtDesconto.Text)
        If IsNumeric(txtDesconto111.Text) Then Desc111 = CDbl(txtDesconto111.Text)
        If IsNumeric(txtDesconto123.Text) Then Desc123 = CDbl(txtDesconto123.Text)
        If IsNumeric(txtDesconto242.Text) Then Desc242 = CDbl(txtDesconto242.Text)

        If IsNumeric(txtContribuicao111.Text) Then Contrib111 = CDbl(txtContribuicao111.Text)
        If IsNumeric(txtContribuicao123.Text) Then Contrib123 = CDbl(txtContribuicao123.Text)
        If IsNumeric(txtContribuicao242.Text) Then Contrib242 = CDbl(txtContribuicao242.Text)

        If IsNumeric(txtContribuicao.Text) Then Contrib = CDbl(txtContribuicao.Text)

        Dim DiferencaDesconto = InovarServices.GLOBAL_.UtilService.Arredonda(Desc - InovarServices.GLOBAL_.UtilService.Arredonda(Desc111 + Desc123 + Desc242, 2), 2)
        Dim DiferencaContribuicao = InovarServices.GLOBAL_.UtilService.Arredonda(Contrib - InovarServices.GLOBAL_.UtilService.Arredonda(Contrib111 + Contrib123 + Contrib242, 2), 2)

        Dim MSG = ""
        If DiferencaDesconto <> 0 Then
            If DiferencaContribuicao <> 0 Then
                MSG = "Existe uma diferença de " & DiferencaDesconto & "€ no Desconto e " & DiferencaContribuicao & "€ na Contribuição"
            Else
                MSG = "Existe uma diferença de " & DiferencaDesconto & "€ no Desconto"
            End If
        Else
            If DiferencaContribuicao <> 0 Then
                MSG = "Existe uma diferença de " & DiferencaContribuicao & "€ na Contribuição"
            End If
        End If
        lbDiferencas.Text = MSG

        ' The correction button appears only when some difference exists and the current access
        ' allows editing. btCorrigirVencimento_Click still checks the label again.
        btCorrigirVencimento.Visible = (Trim(MSG) <> "") AndAlso (confp.PEditar)
    End Sub

    ''' <summary>
    ''' The selectable values are 0 and 9, with the same ID and text. SelectedItem is cleared so
    ''' that nothing is chosen until PopulateForm assigns the line's value.
    ''' </summary>
    Private Sub PreencheComboTipoMovimento()
        Dim DT As New System.Data.DataTable
        DT.Columns.Add("ID", GetType(Integer))
        DT.Columns.Add("Valor", GetType(String))
        DT.AcceptChanges()
        DT.Rows.Add(New Object() {0, "0"})
        DT.Rows.Add(New Object() {9, "9"})
        DT.AcceptChanges()
        Gui.FillCombo(cmbTipoMovimento, DT, "Valor", "ID")
        cmbTipoMovimento.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Transfer types run from 0 to 3. ID 0 is the value that hides the transfer group, both here
    ''' and in PopulateForm.
    ''' </summary>
    Private Sub PreencheComboTransferencia()
        Dim DT As New System.Data.DataTable
        DT.Columns.Add("ID", GetType(Integer))
        DT.Columns.Add("Valor", GetType(String))
        DT.AcceptChanges()
        DT.Rows.Add(New Object() {0, "Não Aplicável"})
        DT.Rows.Add(New Object() {1, "Nova Entidade"})
        DT.Rows.Add(New Object() {2, "Aposentação"})
        DT.Rows.Add(New Object() {3, "Falecimento"})
        DT.AcceptChanges()
        Gui.FillCombo(cmbTransferencia, DT, "Valor", "ID")
        cmbTransferencia.SelectedItem = Nothing
    End Sub

    Private Sub cmbTransferencia_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTransferencia.SelectedValueChanged
        ' Skipped while PopulateForm fills the form and when nothing is selected, so CInt is never
        ' applied to a cleared selection.
        If Inicio Or cmbTransferencia.SelectedItem Is Nothing Then Exit Sub

        Select Case CInt(cmbTransferencia.SelectedValue)
            Case 0
                GBTransferencia.Visible = False
            Case 1, 2
                GBTransferencia.Visible = True
            ' Option 3 also overwrites the NIPC box with a fixed value; choosing another option
            ' later does not restore the earlier text.
            Case 3
                txtNIPCTransferencia.Text = "000000001"
                GBTransferencia.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' On Enter, looks up the employee by process number and refills the name, NIF, NUB, NCGA,
    ''' NISS, both rates and linhaFicheiro.FK_Pessoal. Blank, "0" and non-numeric input are rejected
    ''' before any service call.
    ''' </summary>
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtProcesso.EnterKeyDown
        If Trim(txtProcesso.Text) = "" Or txtProcesso.Text = "0" Then
            Utils.MostraMessageBox("Ficheiro ADSE", "Processo inválido")
            Exit Sub
        End If

        If Not IsNumeric(txtProcesso.Text) Then
            Utils.MostraMessageBox("Ficheiro ADSE", "Processo inválido")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' A PK_Pessoal of 0 in the result is how an unknown process is recognised below.
        Dim DadosFuncionario = ServicoPessoal.GetDadosIdentificacaoPessoal(CInt(txtProcesso.Text))

        If DadosFuncionario.PK_Pessoal = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Ficheiro ADSE", "Processo inválido")
            Exit Sub
        Else
            ' The name is cut to its first 60 characters, and the NIF is passed to the fill helper
            ' with width 9 and fill character "0".
            txtNome.Text = Mid(DadosFuncionario.Nome, 1, 60)
            txtNIF.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(ServicoPessoal.GetNIFPessoal(DadosFuncionario.PK_Pessoal), 9, "0")

            Dim LDadosADSE As List(Of DALDTOs.DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(DadosFuncionario.PK_Pessoal, False)
            Dim IDADSEF = (New InovarServices.Pessoal.DescontosService).DaIDDescontoADSEF()
            ' When several deductions match the same case, the last one in the list wins.
            ' Deductions 2 and 21 with a blank number are skipped with Continue For, so their
            ' boxes keep their previous text.
            For Each Item In LDadosADSE
                Select Case Item.FK_Desconto
                    ' Deduction 1 and the ADSEF deduction id both supply the NUB, with letters
                    ' stripped and width 9.
                    Case 1, IDADSEF
                        txtNUB.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(InovarServices.GLOBAL_.UtilService.RetiraLetrasDaString(Item.NumBeneficiario), 9, "0")
                        ' The percentage (the record's, else the deduction's rate, as the salary takes it) is stored as a fraction. Example: 3.5 becomes 0.035.
                        TaxaADSE = InovarServices.GLOBAL_.UtilService.Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(DadosFuncionario.PK_Pessoal, Item.FK_Desconto, AnoVencimento, MesVencimento) / 100, 5)
                    Case 2
                        If Trim(Item.NumBeneficiario) = "" Then Continue For
                        txtNCGA.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(InovarServices.GLOBAL_.UtilService.RetiraLetrasDaString(Item.NumBeneficiario), 7, "0")
                    Case 21
                        If Trim(Item.NumBeneficiario) = "" Then Continue For
                        txtNISS.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(InovarServices.GLOBAL_.UtilService.RetiraLetrasDaString(Item.NumBeneficiario), 11, "0")
                End Select
            Next
            ' Gravar uses FK_Pessoal when it pushes NIF and NUB changes back to the employee.
            linhaFicheiro.FK_Pessoal = DadosFuncionario.PK_Pessoal

            ' The employer rate is fetched after the loop for the current year and month,
            ' regardless of which deductions the person has.
            TaxaEntidade = ServicoUtilVenc.DaTaxaADSEEntidadePatronal(True, AnoVencimento, MesVencimento)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any key typed in the process box clears the identification fields, so data from an earlier
    ''' lookup is not kept next to a different number. BtGravar_Click then stops on the empty name,
    ''' NIF or NUB.
    ''' </summary>
    Private Sub txtProcesso_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtProcesso.KeyPress
        txtNome.Text = ""
        txtNCGA.Text = ""
        txtNIF.Text = ""
        txtNISS.Text = ""
        txtNUB.Text = ""
    End Sub

    ''' <summary>
    ''' The three per-fund handlers differ only in the fund code they pass, which is how
    ''' CalculaQuota knows which desconto box to rewrite.
    ''' </summary>
    Private Sub txtRemuneracao111_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao111.EnterKeyDown
        CalculaQuota(InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, ""))
    End Sub

    Private Sub txtRemuneracao123_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao123.EnterKeyDown
        CalculaQuota(InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, ""))
    End Sub

    Private Sub txtRemuneracao242_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao242.EnterKeyDown
        CalculaQuota(InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento))
    End Sub

    ''' <summary>
    ''' Enter in the total box bypasses the parts entirely; see CalculaQuotaFinal.
    ''' </summary>
    Private Sub txtRemuneracao_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao.EnterKeyDown
        CalculaQuotaFinal()
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure shows a message and stops; Gravar runs only
    ''' when all pass. The NIF must be numeric and pass ValidaNIF. The year must be four characters
    ''' and at least 1900, and the month exactly two characters between 01 and 12, so "3" is
    ''' rejected while "03" is accepted.
    ''' </summary>
    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        If Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Or Trim(txtNIF.Text) = "" Or Trim(txtNUB.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não existe informação sobre o(a) Beneficiário(a)")
            Exit Sub
        End If

        If cmbTipoMovimento.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Tipo de Movimento")
            Exit Sub
        End If

        If Not IsNumeric(txtNIF.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o NIF")
            txtNIF.Focus()
            Exit Sub
        ElseIf Not InovarServices.GLOBAL_.UtilService.ValidaNIF(CInt(txtNIF.Text)) Then
            Utils.MostraMessageBox("Validação de Campos", "NIF inválido")
            txtNIF.Focus()
            Exit Sub
        End If

        If Not IsNumeric(txtNUB.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o NUB")
            txtNUB.Focus()
            Exit Sub
        End If

        If Trim(txtAnoReporte.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            txtAnoReporte.Focus()
            Exit Sub
        End If

        If Len(txtAnoReporte.Text) <> 4 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            txtAnoReporte.Focus()
            Exit Sub
        End If

        If CInt(txtAnoReporte.Text) < 1900 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            txtAnoReporte.Focus()
            Exit Sub
        End If

        If Trim(txtMesReporte.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            txtMesReporte.Focus()
            Exit Sub
        End If

        If Len(txtMesReporte.Text) <> 2 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            txtMesReporte.Focus()
            Exit Sub
        End If

        If CInt(txtMesReporte.Text) <= 0 Or CInt(txtMesReporte.Text) > 12 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            txtMesReporte.Focus()
            Exit Sub
        End If

        ' The transfer date is checked only while the transfer group is visible, that is, when a
        ' transfer type other than 0 is in effect.
        If GBTransferencia.Visible Then

            If Not IsDate(txtDataTransferencia.Text) Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou a Data de Transferencia")
                txtDataTransferencia.Focus()
                Exit Sub
            ElseIf Utils.CDateMinha(txtDataTransferencia.Text).Year <= 1900 Then
                Utils.MostraMessageBox("Validação de Campos", "Data de Transferencia inválida")
                txtDataTransferencia.Focus()
                Exit Sub
            End If
        End If

        Gravar()
    End Sub

    ''' <summary>
    ''' Copies the boxes into linhaFicheiro and saves it. Fonte_Financiamento lists, in the order
    ''' 111, 123, 242 and joined by "/", the fund codes whose desconto is not 0. Nonzero desconto in
    ''' 111 and 242 only gives the 111 code, "/", then the 242 code; all three at zero leaves it
    ''' empty.
    ''' </summary>
    Private Sub Gravar()
        Dim FF As String = ""
        ' An empty value box counts as 0.
        For Each C As Control In New Control() {txtRemuneracao111, txtDesconto111, txtContribuicao111, txtRemuneracao123, txtDesconto123, txtContribuicao123, txtRemuneracao242, txtDesconto242, txtContribuicao242, txtRemuneracao, txtDesconto, txtContribuicao, txtRemuneracao111Entidade, txtRemuneracao123Entidade, txtRemuneracao242Entidade, txtRemuneracaoEntidade}
            If Trim(C.Text) = "" Then C.Text = "0"
        Next
        ' CDbl here relies on the loop above having replaced every empty box with "0".
        If CDbl(txtDesconto111.Text) <> 0 Then FF = InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
        If CDbl(txtDesconto123.Text) <> 0 Then
            If Trim(FF) = "" Then
                FF = InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
            Else
                FF = FF & "/" & InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
            End If
        End If
        If CDbl(txtDesconto242.Text) <> 0 Then
            If Trim(FF) = "" Then
                FF = InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
            Else
                FF = FF & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
            End If
        End If

        Dim NUB As String = Trim(txtNUB.Text)
        Dim NISS As String = Trim(txtNISS.Text)
        Dim NCGA As String = Trim(txtNCGA.Text)

        ' A non-empty NUB, NISS or NCGA goes through the fill helper with width 9, 11 or 7
        ' respectively; empty ones are stored empty.
        If NUB <> "" Then NUB = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(NUB, 9, "0")
        If NISS <> "" Then NISS = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(NISS, 11, "0")
        If NCGA <> "" Then NCGA = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(NCGA, 7, "0")

        Dim TipoTransferencia As Integer = 0
        Dim NIPCTransf As String = ""
        Dim DataTransf As String = ""
        ' With no selection or with type 0, the transfer type is stored as 0 and the NIPC and date
        ' are stored empty, whatever the boxes still show.
        If cmbTransferencia.SelectedItem IsNot Nothing Then
            TipoTransferencia = CInt(cmbTransferencia.SelectedValue)
            If TipoTransferencia <> 0 Then
                NIPCTransf = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(txtNIPCTransferencia.Text, 9, "0")
                DataTransf = txtDataTransferencia.Text
            End If
        End If

        ' These comparisons use the values still held in linhaFicheiro, so they must run before
        ' the assignments below overwrite them. A changed NIF or NUB is pushed to the employee
        ' record first.
        If CStr(linhaFicheiro.NIF_Beneficiario) <> txtNIF.Text Then
            ServicoPessoal.ActualizaNIFFuncionario(linhaFicheiro.FK_Pessoal, CInt(txtNIF.Text), UserHelper.LogUtilizadorIP)
        End If

        If linhaFicheiro.NUB_Beneficiario <> NUB Then
            ServicoPessoal.ActualizaNumeroSS_CGA_ADSE(linhaFicheiro.FK_Pessoal, 3, NUB, UserHelper.LogUtilizadorIP)
        End If

        linhaFicheiro.Numero_Processo = CInt(txtProcesso.Text)
        linhaFicheiro.Nome_Beneficiario = txtNome.Text
        linhaFicheiro.NIF_Beneficiario = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(txtNIF.Text, 9, "0")
        linhaFicheiro.NUB_Beneficiario = NUB
        linhaFicheiro.NCGA_Beneficiario = NCGA
        linhaFicheiro.NISS_Beneficiario = NISS
        linhaFicheiro.AnoMes_Reporte = txtAnoReporte.Text & txtMesReporte.Text
        linhaFicheiro.Tipo_Movimento = CInt(cmbTipoMovimento.SelectedValue)
        linhaFicheiro.Tipo_Transferencia = TipoTransferencia
        linhaFicheiro.NIPC_Transferencia = NIPCTransf
        linhaFicheiro.Data_Transferencia = DataTransf
        linhaFicheiro.Fonte_Financiamento = FF
        linhaFicheiro.Remun111_Valor = CDbl(txtRemuneracao111.Text)
        linhaFicheiro.Desconto111_Valor = CDbl(txtDesconto111.Text)
        linhaFicheiro.Contrib111_Valor = CDbl(txtContribuicao111.Text)
        linhaFicheiro.Remun123_Valor = CDbl(txtRemuneracao123.Text)
        linhaFicheiro.Desconto123_Valor = CDbl(txtDesconto123.Text)
        linhaFicheiro.Contrib123_Valor = CDbl(txtContribuicao123.Text)
        linhaFicheiro.Remun242_Valor = CDbl(txtRemuneracao242.Text)
        linhaFicheiro.Desconto242_Valor = CDbl(txtDesconto242.Text)
        linhaFicheiro.Contrib242_Valor = CDbl(txtContribuicao242.Text)
        linhaFicheiro.Remuneracao_Final = CDbl(txtRemuneracao.Text)
        linhaFicheiro.Desconto_Final = CDbl(txtDesconto.Text)
        linhaFicheiro.Contribuicao_Final = CDbl(txtContribuicao.Text)
        linhaFicheiro.Remun111_Entidade = CDbl(txtRemuneracao111Entidade.Text)
        linhaFicheiro.Remun123_Entidade = CDbl(txtRemuneracao123Entidade.Text)
        linhaFicheiro.Remun242_Entidade = CDbl(txtRemuneracao242Entidade.Text)
        linhaFicheiro.Remun_Entidade = CDbl(txtRemuneracaoEntidade.Text)
        ' _AlteracaoManual is set on every save made from this form, including the correction
        ' path.
        linhaFicheiro._AlteracaoManual = True
        ' Rates are written only for new lines. An existing line keeps the rates it was saved
        ' with, even if a process lookup fetched others.
        If NovoRegisto Then
            linhaFicheiro.Taxa_Beneficiario = TaxaADSE
            linhaFicheiro.Taxa_Entidade = TaxaEntidade
        End If

        ' The returned key is written back so the DTO handed to GravouDados identifies the saved
        ' row, which matters for a new line whose key was 0.
        Dim PK = ServicoADSE.GravaLinhaFicheiroADSE(pkFicheiroADSE, linhaFicheiro, True, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
        linhaFicheiro.PK_LinhaFicheiroADSE = PK

        ' The form is closed and disposed before the event is raised, so handlers get the DTO and
        ' the flag rather than the form's controls.
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDados(NovoRegisto, linhaFicheiro)
    End Sub

    ''' <summary>
    ''' Runs only from the confirmation dialog. It recomputes both differences from the current
    ''' boxes, as VerificaExistemDiferencas does. When either difference is nonzero it asks
    ''' ADSEService to correct the salary, then adds both differences to one fund so the parts sum
    ''' to the totals. It saves through Gravar without BtGravar_Click's checks.
    ''' </summary>
    Private Sub RectificaVencimento()
        Me.Cursor = Cursors.WaitCursor

        Dim Desc As Double = 0
        Dim Desc111 As Double = 0
        Dim Desc123 As Double = 0
        Dim Desc242 As Double = 0
        Dim Contrib As Double = 0
        Dim Contrib111 As Double = 0
        Dim Contrib123 As Double = 0
        Dim Contrib242 As Double = 0

        If IsNumeric(txtDesconto.Text) Then Desc = CDbl(txtDesconto.Text)
        If IsNumeric(txtDesconto111.Text) Then Desc111 = CDbl(txtDesconto111.Text)
        If IsNumeric(txtDesconto123.Text) Then Desc123 = CDbl(txtDesconto123.Text)
        If IsNumeric(txtDesconto242.Text) Then Desc242 = CDbl(txtDesconto242.Text)

        If IsNumeric(txtContribuicao111.Text) Then Contrib111 = CDbl(txtContribuicao111.Text)
        If IsNumeric(txtContribuicao123.Text) Then Contrib123 = CDbl(txtContribuicao123.Text)
        If IsNumeric(txtContribuicao242.Text) Then Contrib242 = CDbl(txtContribuicao242.Text)

        If IsNumeric(txtContribuicao.Text) Then Contrib = CDbl(txtContribuicao.Text)

        Dim DiferencaDesconto = InovarServices.GLOBAL_.UtilService.Arredonda(Desc - InovarServices.GLOBAL_.UtilService.Arredonda(Desc111 + Desc123 + Desc242, 2), 2)
        Dim DiferencaContribuicao = InovarServices.GLOBAL_.UtilService.Arredonda(Contrib - InovarServices.GLOBAL_.UtilService.Arredonda(Contrib111 + Contrib123 + Contrib242, 2), 2)

        ' The fund to adjust is the first with a nonzero desconto, in the order 111, 123, 242, and
        ' the flags are taken before any box changes. The contribution difference goes to that
        ' same fund. Example: desconto 7.01 with 111 at 3.50 and 123 at 3.50 gives 0.01, and 111
        ' becomes 3.51.
        Dim CorrigirFF111 As Boolean = (Desc111 <> 0)
        Dim CorrigirFF123 As Boolean = (Desc123 <> 0)

        If DiferencaDesconto <> 0 Or DiferencaContribuicao <> 0 Then
            ServicoADSE.RectificaVencimentoDiferencasFicheiroADSE(linhaFicheiro.PK_LinhaFicheiroADSE, linhaFicheiro.FK_Vencimento, DiferencaDesconto, DiferencaContribuicao, CInt(cmbTipoMovimento.SelectedValue), CInt(txtAnoReporte.Text), CInt(txtMesReporte.Text), UserHelper.LogUtilizadorIP, AnoVencimento)
        End If

        If CorrigirFF111 Then
            txtDesconto111.Text = InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(txtDesconto111.Text) + DiferencaDesconto, 2)
            txtContribuicao111.Text = InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(txtContribuicao111.Text) + DiferencaContribuicao, 2)
        ElseIf CorrigirFF123 Then
            txtDesconto123.Text = InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(txtDesconto123.Text) + DiferencaDesconto, 2)
            txtContribuicao123.Text = InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(txtContribuicao123.Text) + DiferencaContribuicao, 2)
        Else
            txtDesconto242.Text = InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(txtDesconto242.Text) + DiferencaDesconto, 2)
            txtContribuicao242.Text = InovarServices.GLOBAL_.UtilService.Arredonda(CDbl(txtContribuicao242.Text) + DiferencaContribuicao, 2)
        End If

        Gravar()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btCorrigirVencimento_Click(sender As Object, e As EventArgs) Handles btCorrigirVencimento.Click
        ' Nothing happens unless a difference is shown and the line is linked to a salary
        ' (FK_Vencimento not 0).
        If Trim(lbDiferencas.Text) = "" Or linhaFicheiro.FK_Vencimento = 0 Then Exit Sub

        Dim MSG = ""
        MSG = "Atenção!" & vbCrLf & "Esta operação vai alterar os valores (já gravados) do vencimento, relativos ao Desconto para a ADSE." & vbCrLf & vbCrLf & " - Pretende continuar?"

        Dim Response As New MyYesOrNoMessageBox With {.TituloMensagem = "Rectificar Diferenças", .ConteudoMensagem = MSG}
        ' RectificaVencimento is attached only to the Yes button, so answering No or closing the
        ' dialog changes nothing.
        AddHandler Response.BotaoSimClicked, AddressOf RectificaVencimento
        Response.ShowDialog()
    End Sub

    ''' <summary>
    ''' Called by the owner to show a line read-only. It disables the identification and reporting
    ''' boxes, both combos, the three fund groups, the final group and the save button, and leaves
    ''' the correction button as it is.
    ''' </summary>
    Public Sub BloquearDados()
        txtProcesso.Enabled = False
        txtNome.Enabled = False
        txtNCGA.Enabled = False
        txtNIF.Enabled = False
        txtNISS.Enabled = False
        txtNUB.Enabled = False
        txtAnoReporte.Enabled = False
        txtMesReporte.Enabled = False
        cmbTipoMovimento.Enabled = False
        cmbTransferencia.Enabled = False
        GBFF111.Enabled = False
        GBFF123.Enabled = False
        GBFF242.Enabled = False
        gbFinal.Enabled = False
        BtGravar.Enabled = False
    End Sub

    ''' <summary>
    ''' When UserHelper.TipoUtilizadorProgramaInovar is true, confp becomes a fixed configuration
    ''' and the save button is left unchanged. Otherwise confp is the profile whose parent menu is
    ''' Grupo and whose submenu is NomeDescritivo, and the save button shows only with edit or
    ''' create rights.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            BtGravar.Visible = confp.PEditar OrElse confp.PCriar
        End If
    End Sub

    ''' <summary>
    ''' The entity-side handlers mirror the remuneration ones, passing the fund code to
    ''' CalculaContribuicao.
    ''' </summary>
    Private Sub txtRemuneracao111Entidade_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao111Entidade.EnterKeyDown
        CalculaContribuicao(InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, ""))
    End Sub

    Private Sub txtRemuneracao123Entidade_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao123Entidade.EnterKeyDown
        CalculaContribuicao(InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, ""))
    End Sub

    Private Sub txtRemuneracao242Entidade_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracao242Entidade.EnterKeyDown
        CalculaContribuicao(InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento))
    End Sub

    ''' <summary>
    ''' Enter in the total entity box recomputes only the total contribution; see
    ''' CalculaContribuicaoFinal.
    ''' </summary>
    Private Sub txtRemuneracaoEntidade_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtRemuneracaoEntidade.EnterKeyDown
        CalculaContribuicaoFinal()
    End Sub

    ''' <summary>
    ''' The warning wiring is done once on Load, while PopulateForm only switches the warnings off
    ''' and on around its own writes.
    ''' </summary>
    Private Sub JADSE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set the warning control
        dirtyWarning.SetWarningControl(BtGravar)

        ' Enable warning for changes
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})

    End Sub

End Class
