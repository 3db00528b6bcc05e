' Edits one DTOLinhaFicheiroSS line in a WebGUI form. The caller sets linhaFicheiro, pkFicheiroSS,
' AnoVencimento and MesVencimento, then calls PopulateForm, which fills the combos, validators and
' fields from the record while dirty tracking is switched off. Typing a process number and
' pressing Enter looks the employee up through PessoalService and fills the name, birth date, NISS
' and both rates. Enter in any of the three remuneration boxes recomputes the total. BtGravar
' validates every field, may update the employee's birth date and NISS, writes the values back
' into linhaFicheiro, saves through SegurancaSocialService, closes the form and raises
' GravouDados.
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports InovarServices
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Public Class JSS
    Inherits FormBase
    Implements IConfigureAccess


    ''' <summary>
    ''' Service that persists the edited line in BtGravar_Click; the other two services are used for
    ''' the employee lookup and for the employee record updates.
    ''' </summary>
    Dim ServicoSS As New InovarServices.Pessoal.SegurancaSocialService
    Dim ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Dim ServicoPessoal As New InovarServices.Pessoal.PessoalService
    ''' <summary>
    ''' Marks the form dirty when controls change. It is paused during PopulateForm so that filling
    ''' the controls from code does not count as a user edit.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Raised after the save with the flag captured in PopulateForm and the updated line, which by
    ''' then carries the key returned by the save.
    ''' </summary>
    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As DALDTOs.DTOLinhaFicheiroSS)
    ''' <summary>
    ''' Must be set before PopulateForm and before saving, because both the F. F. labels and the
    ''' funding codes are derived from it (and from MesVencimento).
    ''' </summary>
    Public AnoVencimento As Integer
    Public MesVencimento As Integer
    ''' <summary>
    ''' Set once in PopulateForm from whether the line's key is 0 and passed unchanged through
    ''' GravouDados.
    ''' </summary>
    Dim NovoRegisto As Boolean = False
    ''' <summary>
    ''' True only while PopulateForm runs, so cmbNatureza_SelectedValueChanged does not overwrite
    ''' the stored Dias when the combo is first set.
    ''' </summary>
    Dim Inicio As Boolean = False

    ''' <summary>
    ''' Together with NomeDescritivo, this is the key DefineAcesso uses to find this form's entry in
    ''' the user's access profile.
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

    <System.ComponentModel.Browsable(False)> _
    Public Property linhaFicheiro As DALDTOs.DTOLinhaFicheiroSS

    <System.ComponentModel.Browsable(False)> _
    Public Property pkFicheiroSS As Integer

    ''' <summary>
    ''' Entry point the caller must invoke after setting the public properties. The combos are
    ''' filled before their SelectedValue is assigned, and access rules are applied last, so they
    ''' override the enabled states set here.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        ' Warnings stay disabled until the end of the method, so none of the programmatic Text and
        ' SelectedValue assignments below mark the form as dirty.
        dirtyWarning.SetWarningsToEnableTo(False)

        'IMAGEMS RESTANTES e DEFININDO SE O WARNING VAI "DETECTAR" MUDANCAS
        dirtyWarning.SetOriginalWarningControlTemplate()

        'PREENCHER COMBO SINAL
        PreencheComboSinal()
        PreencheComboNatureza()

        ' A key of 0 means the line has never been saved. The same test later decides which fields
        ' stay editable.
        If linhaFicheiro.PK_LinhaFicheiroSS = 0 Then
            NovoRegisto = True
        Else
            NovoRegisto = False
        End If

        'LABELS Fundo Financiamento
        lblFF111.Text = "F. F. " & GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
        lblFF123.Text = "F. F. " & GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
        lbFF242.Text = "F. F. " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)

        'VALIDATORS
        txtProcesso.Validator = Utils.PositiveInteger()
        txtNISS.Validator = Utils.PositiveInteger()
        txtTaxaFunc.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtTaxaEntidade.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtDias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtAno.Validator = Utils.PositiveInteger()
        txtMes.Validator = Utils.PositiveInteger()
        txtRemuneracao111.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRemuneracao123.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRemuneracao242.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRemuneracao.Validator = Utils.PositiveAndNegativeDecimal_V2()


        'DADOS
        txtProcesso.Text = linhaFicheiro.Numero_Processo
        txtNome.Text = linhaFicheiro.Nome_Beneficiario
        ' An empty stored NISS is shown as "0", which still fails the 11-character check on save
        ' until a real number is entered or looked up.
        txtNISS.Text = If(linhaFicheiro.Numero_SS = "", "0", linhaFicheiro.Numero_SS)
        txtDataNascimento.Text = linhaFicheiro.Data_Nascimento
        cmbNatureza.SelectedValue = linhaFicheiro.Sigla_NaturezaRemun
        txtTaxaFunc.Text = linhaFicheiro.Taxa_Funcionario
        txtTaxaEntidade.Text = linhaFicheiro.Taxa_Entidade
        cmbSinal.SelectedValue = linhaFicheiro.Sinal_Remuneracao

        ' AnoMes_Referencia is expected as year digits followed by a two-digit month, the same
        ' layout that BtGravar_Click builds.
        txtAno.Text = Mid(linhaFicheiro.AnoMes_Referencia, 1, 4)
        txtMes.Text = Mid(linhaFicheiro.AnoMes_Referencia, 5, 2)
        txtDias.Text = linhaFicheiro.Numero_Dias

        txtRemuneracao111.Text = linhaFicheiro.Remuneracao_111
        txtRemuneracao123.Text = linhaFicheiro.Remuneracao_123
        txtRemuneracao242.Text = linhaFicheiro.Remuneracao_242
        txtRemuneracao.Text = linhaFicheiro.Remuneracao_Final

        'Se for edicao nao deixa editar o processo e a taxa segurança social da entidade
        txtProcesso.Enabled = (linhaFicheiro.PK_LinhaFicheiroSS = 0)
        txtTaxaEntidade.Enabled = (linhaFicheiro.PK_LinhaFicheiroSS = 0)
        txtTaxaFunc.Enabled = (linhaFicheiro.PK_LinhaFicheiroSS = 0)


        DefineAcesso()

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sign combo where ID and display text are identical, so SelectedValue is "+" or "-" and
    ''' matches Sinal_Remuneracao directly.
    ''' </summary>
    Private Sub PreencheComboSinal()
        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(String))
        DT.Columns.Add("Valor", GetType(String))
        DT.AcceptChanges()

        DT.Rows.Add("+", "+")
        DT.Rows.Add("-", "-")
        DT.AcceptChanges()
        Gui.FillCombo(cmbSinal, DT, "Valor", "ID")

    End Sub

    ''' <summary>
    ''' The ID is the single-character code that gets stored. The display text repeats it with a " -
    ''' " prefix, which BtGravar_Click strips to obtain the description.
    ''' </summary>
    Private Sub PreencheComboNatureza()
        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(String))
        DT.Columns.Add("Valor", GetType(String))
        DT.AcceptChanges()

        DT.Rows.Add("A", "A - Ajudas de custo e transportes")
        DT.Rows.Add("B", "B - Prémios, bónus e outras prestações de carácter mensal")
        DT.Rows.Add("C", "C - Comissões")
        DT.Rows.Add("D", "D - Compensação por cessação do contrato de trabalho")
        DT.Rows.Add("F", "F - Subsídio de férias")
        DT.Rows.Add("H", "H - Honorários de prestação de serviços nas situações de acumul. c/ trabalho por conta de outrem")
        DT.Rows.Add("M", "M - Subsídios de carácter regular mensal")
        DT.Rows.Add("N", "N - Subsídio de Natal")
        DT.Rows.Add("O", "O - Prémios, bónus e outras prestações de carácter não mensal")
        DT.Rows.Add("P", "P - Remuneração base")
        DT.Rows.Add("R", "R - Subsídio de refeição")
        DT.Rows.Add("S", "S - Trabalho suplementar")
        DT.Rows.Add("T", "T - Subsídio nocturno")
        DT.Rows.Add("X", "X - Subsídios de carácter regular não mensal")
        DT.Rows.Add("2", "2 - Remunerações ref. férias pagas e não gozadas (Desp.129/SESS/91, de 17/12)")
        DT.Rows.Add("6", "6 - Diferenças de vencimentos")
        DT.Rows.Add("I", "I - Compensação Remuneratória do Contrato Intermitente")
        DT.AcceptChanges()

        Gui.FillCombo(cmbNatureza, DT, "Valor", "ID")

    End Sub

    ''' <summary>
    ''' Non-numeric or empty boxes count as 0. For example, 100.5, 20.25 and an empty third box give
    ''' 120.75, rounded to 2 places, in txtRemuneracao.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim R111 As Double = 0
        Dim R123 As Double = 0
        Dim R242 As Double = 0

        If IsNumeric(txtRemuneracao111.Text) Then R111 = CDbl(txtRemuneracao111.Text)
        If IsNumeric(txtRemuneracao123.Text) Then R123 = CDbl(txtRemuneracao123.Text)
        If IsNumeric(txtRemuneracao242.Text) Then R242 = CDbl(txtRemuneracao242.Text)
        txtRemuneracao.Text = GLOBAL_.UtilService.Arredonda(R111 + R123 + R242, 2)

    End Sub

    ''' <summary>
    ''' Rejects blank, "0" and non-numeric input before the lookup, so CInt below only receives
    ''' numeric text.
    ''' </summary>
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown

        If Trim(txtProcesso.Text) = "" Or txtProcesso.Text = "0" Then
            MostraMessageBox("Ficheiro Segurança Social", "Processo inválido")
            Exit Sub
        End If
        If IsNumeric(txtProcesso.Text) = False Then
            MostraMessageBox("Ficheiro Segurança Social", "Processo inválido")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'Procura o processo e carrega BI...
        Dim DadosPessoal As DALDTOs.DTODadosFuncIdentificacao = ServicoPessoal.GetDadosIdentificacaoPessoal(CInt(txtProcesso.Text))
        ' A key of 0 from the lookup means no employee matches; the fields cleared by KeyPress
        ' stay empty.
        If DadosPessoal.PK_Pessoal = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Ficheiro Segurança Social", "Processo inválido")
            Exit Sub
        End If

        'DADOS Funcionario
        txtNome.Text = DadosPessoal.Nome

        If DadosPessoal.DataNascimento <> "" Then txtDataNascimento.Text = DadosPessoal.DataNascimento

        'TAXA SEGURANCA SOCIAL ENTIDADE
        txtTaxaEntidade.Text = ServicoPessoal.GetValorTaxaEntidadeSS(DadosPessoal.PK_Pessoal)

        'TAXA SEGURANCA SOCIAL FUNCIONARIO E NISS
        Dim ListaDescontos As List(Of DALDTOs.DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(DadosPessoal.PK_Pessoal, False)
        ' Only the first deduction with FK_Desconto 21 supplies NISS and employee rate. If none
        ' matches, those boxes stay as KeyPress left them and the save is blocked on an empty
        ' NISS.
        For Each Dto In ListaDescontos
            If Dto.FK_Desconto = 21 Then
                txtNISS.Text = Dto.NumBeneficiario
                txtTaxaFunc.Text = Dto.Valor_Percentagem
                Exit For
            End If
        Next

        ' Links the line to the found employee; the save requires this link to be non-zero.
        linhaFicheiro.FK_Pessoal = DadosPessoal.PK_Pessoal

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Any keystroke in the process box clears the looked-up data, so a changed process number
    ''' cannot be saved with another person's details until Enter triggers a new lookup.
    ''' </summary>
    Private Sub txtProcesso_KeyPress(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles txtProcesso.KeyPress
        txtNome.Text = ""
        txtNISS.Text = ""
        txtTaxaFunc.Text = ""
        txtTaxaEntidade.Text = ""
        txtDataNascimento.Text = ""
    End Sub

    Private Sub txtRemuneracao111_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao111.EnterKeyDown
        'Recalcula a Remuneração
        CalculaTotal()
    End Sub
    Private Sub txtRemuneracao242_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao242.EnterKeyDown
        'Recalcula a Remuneração
        CalculaTotal()
    End Sub

    ''' <summary>
    ''' Validations run in order and stop at the first failure, focusing the offending control. Only
    ''' after all pass are employee records touched and the line saved.
    ''' </summary>
    Private Sub BtGravar_Click(sender As Object, e As System.EventArgs) Handles BtGravar.Click

        'Verificações..........
        If linhaFicheiro.FK_Pessoal = 0 Or Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Or Trim(txtNISS.Text) = "" Or Trim(txtTaxaEntidade.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não existe informação sobre o Beneficiário")
            Exit Sub
        End If
        ' Only a minimum length is enforced; longer values pass this check.
        If Len(txtNISS.Text) < 11 Then
            MostraMessageBox("Validação de Campos", "NISS inválido (tem que ter 11 dígitos)")
            txtNISS.Focus()
            Exit Sub
        End If

        If Trim(txtTaxaFunc.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou a Taxa de Desconto do Beneficiário")
            txtTaxaFunc.Focus()
            Exit Sub
        End If
        If IsNumeric(txtTaxaEntidade.Text) = False Then
            MostraMessageBox("Validação de Campos", "Taxa de Desconto da Entidade inválida")
            txtTaxaEntidade.Focus()
            Exit Sub
        End If

        ' IsDate guards the conversion below, and years up to 1900 are then rejected as
        ' placeholder dates.
        If IsDate(txtDataNascimento.Text) = False Then
            MostraMessageBox("Validação de Campos", "Não indicou a Data de Nascimento")
            txtDataNascimento.Focus()
            Exit Sub
        End If
        Dim DataNasc As Date = CDateMinha(txtDataNascimento.Text)
        If DataNasc.Year <= 1900 Then
            MostraMessageBox("Validação de Campos", "Data de Nascimento inválida")
            txtDataNascimento.Focus()
            Exit Sub
        End If

        If Trim(txtAno.Text) = "" Or Trim(txtMes.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Ano/Mês inválido")
            txtAno.Focus()
            Exit Sub
        End If
        ' CInt is safe here because the year and month boxes carry PositiveInteger validators and
        ' blanks were rejected just above.
        If CInt(txtAno.Text) <= 1900 Then
            MostraMessageBox("Validação de Campos", "Ano inválido")
            txtAno.Focus()
            Exit Sub
        End If
        If CInt(txtMes.Text) = 0 Or CInt(txtMes.Text) > 12 Then
            MostraMessageBox("Validação de Campos", "Mês inválido")
            txtMes.Focus()
            Exit Sub
        End If

        If cmbNatureza.SelectedItem Is Nothing Then
            MostraMessageBox("Validação de Campos", "Não indicou a Natureza do Desconto")
            cmbNatureza.Focus()
            Exit Sub
        End If

        Select Case CStr(cmbNatureza.SelectedValue)
            Case "A", "B", "C", "D", "F", "H", "M", "N", "O", "R", "S", "T", "X", "6"

                If Trim(txtDias.Text) <> "" Then
                    If IsNumeric(txtDias.Text) Then
                        If CDbl(txtDias.Text) > 0 Then
                            MostraMessageBox("Validação de Campos", "Para este código de Natureza o número de Dias tem que ser '0'.")
                            txtDias.Focus()
                            Exit Sub
                        End If
                    End If
                End If
        End Select

        If Trim(txtDias.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou os Dias")
            txtDias.Focus()
            Exit Sub
        End If
        ' Negative Dias are accepted, because the validator allows signed decimals; only values
        ' above 30 are refused.
        If CDbl(txtDias.Text) > 30 Then
            MostraMessageBox("Validação de Campos", "O número de Dias não pode ser superior a 30")
            txtDias.Focus()
            Exit Sub
        End If
        If cmbSinal.SelectedItem Is Nothing Then
            MostraMessageBox("Validação de Campos", "Não indicou o Sinal")
            cmbSinal.Focus()
            Exit Sub
        End If
        If Trim(txtRemuneracao111.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou a Remuneração (FF " & GLOBAL_.FFService.GetFF_111(AnoVencimento, "") & ")")
            txtRemuneracao111.Focus()
            Exit Sub
        End If
        If Trim(txtRemuneracao123.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou a Remuneração (FF " & GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "") & ")")
            txtRemuneracao123.Focus()
            Exit Sub
        End If
        If Trim(txtRemuneracao242.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou a Remuneração (FF " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento) & ")")
            txtRemuneracao242.Focus()
            Exit Sub
        End If

        ' Only the exact text "0" is treated as empty here, so a total such as "0.00" passes this
        ' check.
        If Trim(txtRemuneracao.Text) = "" Or txtRemuneracao.Text = "0" Then
            MostraMessageBox("Validação de Campos", "Não indicou a Remuneração")
            txtRemuneracao.Focus()
            Exit Sub
        End If

        ' Catches a positive total typed directly while all three component boxes are exactly "0",
        ' since the total is only recomputed on Enter in those boxes.
        If CDbl(txtRemuneracao.Text) > 0 And (txtRemuneracao111.Text = "0" And txtRemuneracao123.Text = "0" And txtRemuneracao242.Text = "0") Then
            MostraMessageBox("Validação de Campos", "Não indicou a Remuneração (FF " & GLOBAL_.FFService.GetFF_111(AnoVencimento, "") & " e/ou " & "FF " & GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "") & " e/ou FF242)")
            txtRemuneracao.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'Actulizacao nas FICHAS Funcionário
        If linhaFicheiro.Data_Nascimento <> txtDataNascimento.Text Then
            ServicoPessoal.ActualizaDataNascimentoFuncionario(linhaFicheiro.FK_Pessoal, CDateMinha(txtDataNascimento.Text), UserHelper.LogUtilizadorIP)
        End If

        If linhaFicheiro.Numero_SS <> txtNISS.Text Then
            ServicoPessoal.ActualizaNumeroSS_CGA_ADSE(linhaFicheiro.FK_Pessoal, 12, txtNISS.Text, UserHelper.LogUtilizadorIP)
        End If


        ' Pads one-digit months, so month "3" becomes "03" after the year text, giving the same
        ' layout that PopulateForm splits.
        Dim AnoMesReferencia As String = txtAno.Text & If(Len(txtMes.Text) < 2, "0", "") & txtMes.Text
        ' Drops the first four characters of the display text; "P - Remuneração base" becomes
        ' "Remuneração base".
        Dim SiglaNatureza As String = Mid(cmbNatureza.GetItemText(cmbNatureza.SelectedItem), 5, Len(cmbNatureza.GetItemText(cmbNatureza.SelectedItem)))
        Dim FundoFinanciamento As String = ""

        ' Lists the funding codes of the non-zero components in the order 111, 123, 242, joined by
        ' "/". If only 111 and 242 are non-zero, the result is the 111 code, "/", then the 242
        ' code.
        If CDbl(txtRemuneracao111.Text) <> 0 Then
            FundoFinanciamento = GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
        End If
        If CDbl(txtRemuneracao123.Text) <> 0 Then
            If Trim(FundoFinanciamento) = "" Then
                FundoFinanciamento = GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
            Else
                FundoFinanciamento &= "/" & GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
            End If
        End If
        If CDbl(txtRemuneracao242.Text) <> 0 Then
            If Trim(FundoFinanciamento) = "" Then
                FundoFinanciamento = InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
            Else
                FundoFinanciamento = FundoFinanciamento & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
            End If
        End If

        Dim ActualizaNumeroSS_TAxa As Boolean = False
        ' Must be computed before Numero_SS is overwritten below. It is true only when the
        ' employee rate text is exactly "0" and the trimmed NISS changed.
        If txtTaxaFunc.Text = "0" And Trim(linhaFicheiro.Numero_SS) <> Trim(txtNISS.Text) Then ActualizaNumeroSS_TAxa = True

        linhaFicheiro.Numero_Processo = CInt(txtProcesso.Text)
        linhaFicheiro.Nome_Beneficiario = txtNome.Text
        linhaFicheiro.Numero_SS = txtNISS.Text
        linhaFicheiro.Taxa_Funcionario = CDbl(txtTaxaFunc.Text)
        linhaFicheiro.Taxa_Entidade = CDbl(txtTaxaEntidade.Text)
        linhaFicheiro.Data_Nascimento = txtDataNascimento.Text
        linhaFicheiro.AnoMes_Referencia = AnoMesReferencia
        linhaFicheiro.Sigla_NaturezaRemun = CStr(cmbNatureza.SelectedValue)
        linhaFicheiro.Descricao_NaturezaRemun = SiglaNatureza
        linhaFicheiro.Numero_Dias = CDbl(txtDias.Text)
        linhaFicheiro.Sinal_Remuneracao = CStr(cmbSinal.SelectedValue)
        linhaFicheiro.Fonte_Financiamento = FundoFinanciamento
        linhaFicheiro.Remuneracao_111 = CDbl(txtRemuneracao111.Text)
        linhaFicheiro.Remuneracao_123 = CDbl(txtRemuneracao123.Text)
        linhaFicheiro.Remuneracao_242 = CDbl(txtRemuneracao242.Text)
        linhaFicheiro.Remuneracao_Final = CDbl(txtRemuneracao.Text)
        ' Flags the line as edited by hand before it is saved.
        linhaFicheiro._AlteracaoManual = True
        Dim PK_LinhaFicheiro As Integer = ServicoSS.GravaLinhaFicheiroSS(pkFicheiroSS, linhaFicheiro, ActualizaNumeroSS_TAxa, True, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)), UserHelper.LogUtilizadorIP)
        ' The returned key is stored back, so GravouDados handlers receive the persisted key even
        ' for a new line.
        linhaFicheiro.PK_LinhaFicheiroSS = PK_LinhaFicheiro

        Me.Cursor = Cursors.WaitCursor

        ' The event is raised after Close and Dispose, so handlers must rely only on the passed
        ' arguments, not on this form's controls.
        Close()
        Dispose()

        RaiseEvent GravouDados(NovoRegisto, linhaFicheiro)

    End Sub

    ''' <summary>
    ''' Codes F, N and 6 force Dias to "0" on a user change. Other zero-Dias codes are only enforced
    ''' at save.
    ''' </summary>
    Private Sub cmbNatureza_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbNatureza.SelectedValueChanged
        If Inicio = True Or cmbNatureza.SelectedItem Is Nothing Then Exit Sub
        Select Case CStr(cmbNatureza.SelectedValue)
            Case "F", "N", "6"
                txtDias.Text = "0"
        End Select
    End Sub


    Private Sub txtRemuneracao123_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao123.EnterKeyDown
        'Recalcula a Remuneração
        CalculaTotal()
    End Sub

    ''' <summary>
    ''' Public switch that makes the whole form read-only, including the save button. It is
    ''' independent of PopulateForm's own enabling.
    ''' </summary>
    Public Sub BloquearDados()
        txtProcesso.Enabled = False
        txtNome.Enabled = False
        txtNISS.Enabled = False
        cmbNatureza.Enabled = False
        cmbSinal.Enabled = False
        txtTaxaFunc.Enabled = False
        txtTaxaEntidade.Enabled = False
        txtAno.Enabled = False
        txtMes.Enabled = False
        txtDataNascimento.Enabled = False
        txtDias.Enabled = False
        GBRemuneracao.Enabled = False
        BtGravar.Enabled = False

    End Sub

    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            ' Users of the TipoUtilizadorProgramaInovar type skip this check. For everyone else,
            ' a profile entry with this Grupo and NomeDescritivo must exist, and either create or
            ' edit rights show the save button.
            Dim ponto As DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            BtGravar.Visible = ponto.PCriar OrElse ponto.PEditar
        End If
    End Sub

    Private Sub JSS_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Ties the dirty warning to the save button and watches every control on the form,
        ' starting from the form itself as the root.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

End Class
