' Lets the user create or edit one line of a CGA file (a DTOLinhaFicheiroCGA) for a given salary
' year and month. The caller sets linhaFicheiro, pkFicheiroCGA, AnoVencimento and MesVencimento
' and then calls PopulateForm, which fills the combos and boxes and decides which fields can be
' edited; BloquearDados can then make the form read-only. Pressing Enter in a remuneration box
' recomputes quota and contribution for one funding source, or for the final row, and
' VerificaExistemDiferencas compares the final row with the sum of the three sources. Saving
' validates the fields, copies the boxes back into linhaFicheiro, stores it through
' UtilVencimentosCGAService, closes the form and raises GravouDados. The correction button first
' adjusts the stored salary through the service, then moves the difference into one source row and
' saves the same way.
Imports InovarServices

Imports System.Collections.Generic
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports Pessoal.Utils
Imports InovarServices.GLOBAL_


Public Class JCGA
  Inherits InovarMais.Core.Web.FormBase
  Implements IConfigureAccess

  ''' <summary>
  ''' Set by PopulateForm from a zero PK. It is passed with GravouDados so a listener can tell an
  ''' insert from an update. It also stops new lines from unlocking the quota and contribution
  ''' boxes.
  ''' </summary>
  Private NovoRegisto As Boolean = False
  ''' <summary>
  ''' Default access profile, kept until DefineAcesso replaces it. VerificaExistemDiferencas reads
  ''' PEditar from it to decide whether the correction button may appear.
  ''' </summary>
  Private confp As New DALDTOs.configuracaodeAcesso(0, NomeDescritivo, 0, Grupo, "", True, True, True, False, "")
  Private ServicoPessoal As New PessoalService
  Private ServicoUtilVenc As New UtilVencimentosService
  Private ServicoUtilVencCGA As New UtilVencimentosCGAService
  ''' <summary>
  ''' Tracks unsaved edits. JCGA_Load attaches it to BtGravar, and PopulateForm switches it off
  ''' while filling so that programmatic values do not count as user changes.
  ''' </summary>
  Private dirtyWarning As New WarningOnDirty()

#Region "IConfigureAccess"

  Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
    Get
      Return "Vencimentos"
    End Get
  End Property

  Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
    Get
      Return "Caixa Geral de Aposentações"
    End Get
  End Property

#End Region
  ''' <summary>
  ''' Raised at the end of Gravar, after the form is closed. It carries the flag captured by
  ''' PopulateForm and the saved line, whose PK_FicheiroCGAValor now holds the value returned by the
  ''' service.
  ''' </summary>
  Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As DALDTOs.DTOLinhaFicheiroCGA)
  ''' <summary>
  ''' Salary year and month; both must be set before PopulateForm. They choose the funding-source
  ''' codes, the unlock rule, the fallback rates and the latest effect date that BtGravar_Click
  ''' accepts.
  ''' </summary>
  Public AnoVencimento As Integer
  Public MesVencimento As Integer
#Region "Propriedades"
  ''' <summary>
  ''' The line being edited. It must be assigned before PopulateForm, which reads every field from
  ''' it. The process handler writes FK_Pessoal into it, and Gravar overwrites its fields from the
  ''' boxes.
  ''' </summary>
  Private _linhaFicheiro As DALDTOs.DTOLinhaFicheiroCGA
  <System.ComponentModel.Browsable(False)> _
  Public Property linhaFicheiro() As DALDTOs.DTOLinhaFicheiroCGA
    Get
      Return Me._linhaFicheiro
    End Get
    Set(ByVal Value As DALDTOs.DTOLinhaFicheiroCGA)
      Me._linhaFicheiro = Value
    End Set
  End Property

  ''' <summary>
  ''' Key of the file this line belongs to; it is only passed through to GravaLinhaFicheiroCGA.
  ''' </summary>
  Private _pkFicheiroCGA As Int32
  <System.ComponentModel.Browsable(False)> _
  Public Property pkFicheiroCGA() As Int32
    Get
      Return Me._pkFicheiroCGA
    End Get
    Set(ByVal Value As Int32)
      Me._pkFicheiroCGA = Value
    End Set
  End Property

#End Region

  ''' <summary>
  ''' Makes the quota and contribution boxes of the three sources and of the final row typable, so
  ''' the user can override calculated values. The remuneration boxes are not touched here.
  ''' </summary>
  Private Sub DesbloqueiaCamposTemporario()
    txtQuota111.Enabled = True
    txtQuota111.ReadOnly = False
    txtContribuicao111.Enabled = True
    txtContribuicao111.ReadOnly = False

    txtQuota123.Enabled = True
    txtQuota123.ReadOnly = False
    txtContribuicao123.Enabled = True
    txtContribuicao123.ReadOnly = False

    txtQuota242.Enabled = True
    txtQuota242.ReadOnly = False
    txtContribuicao242.Enabled = True
    txtContribuicao242.ReadOnly = False

    txtQuota.Enabled = True
    txtQuota.ReadOnly = False
    txtContribuicao.Enabled = True
    txtContribuicao.ReadOnly = False
  End Sub

#Region "Popular Form"


  Public Sub PopulateForm()
    Me.Cursor = Cursors.WaitCursor
    dirtyWarning.SetWarningsToEnableTo(False)
    ' Warnings stay off until the end of the method, so every Text and SelectedValue assignment
    ' below is taken as the original state.
    dirtyWarning.SetOriginalWarningControlTemplate()

    lbDiferencas.Text = ""

    ' The combos must be filled before SelectedValue is assigned further down; otherwise there is
    ' no item to select.
    PreencheCodigosSituacao()
    PreencheCodigosMovimento()

    ' A PK of 0 marks a line not yet stored.
    NovoRegisto = (linhaFicheiro.PK_FicheiroCGAValor = 0)

    txtProcesso.Validator = PositiveInteger()
    txtNCGA.Validator = PositiveInteger()

    txtDias.Validator = PositiveAndNegativeDecimal_V2()
    txtHC.Validator = PositiveAndNegativeDecimal_V2()
    txtHP.Validator = PositiveAndNegativeDecimal_V2()

    txtRemuneracao111.Validator = PositiveAndNegativeDecimal_V2()
    txtQuota111.Validator = PositiveAndNegativeDecimal_V2()
    txtContribuicao111.Validator = PositiveAndNegativeDecimal_V2()

    txtRemuneracao123.Validator = PositiveAndNegativeDecimal_V2()
    txtQuota123.Validator = PositiveAndNegativeDecimal_V2()
    txtContribuicao123.Validator = PositiveAndNegativeDecimal_V2()

    txtRemuneracao242.Validator = PositiveAndNegativeDecimal_V2()
    txtQuota242.Validator = PositiveAndNegativeDecimal_V2()
    txtContribuicao242.Validator = PositiveAndNegativeDecimal_V2()

    txtRemuneracao.Validator = PositiveAndNegativeDecimal_V2()
    txtQuota.Validator = PositiveAndNegativeDecimal_V2()
    txtContribuicao.Validator = PositiveAndNegativeDecimal_V2()

    txtProcesso.Text = linhaFicheiro.Numero_Processo
    txtNome.Text = linhaFicheiro.Nome_Beneficiario
    txtNCGA.Text = linhaFicheiro.Numero_CGA
    ' SelectedValue matches the ID column. For movements the ID equals the shown text, so a stored
    ' Codigo_Movimento of "9" selects ID 9.
    cmbCodigo.SelectedValue = linhaFicheiro.FK_CodigoSituacao
    txtDataEfeito.Text = linhaFicheiro.Data_Efeito
    cmbMovimento.SelectedValue = linhaFicheiro.Codigo_Movimento
    txtDias.Text = linhaFicheiro.Numero_Dias
    txtHP.Text = linhaFicheiro.Horario_Parcial
    txtHC.Text = linhaFicheiro.Horario_Completo
    txtCategoria.Text = linhaFicheiro.Categoria_Profissional

    ' Amounts are shown with two decimals, the same format the calculation methods write back.
    txtRemuneracao111.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Remuneracao_111)
    txtQuota111.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Quota_111)
    txtContribuicao111.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Contribuicao_111)

    txtRemuneracao123.Text = FormatarTexto2CasaDecimais(linhaFicheiro._Remuneracao123)
    txtQuota123.Text = FormatarTexto2CasaDecimais(linhaFicheiro._Quota123)
    txtContribuicao123.Text = FormatarTexto2CasaDecimais(linhaFicheiro._Contribuicao123)

    txtRemuneracao242.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Remuneracao_242)
    txtQuota242.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Quota_242)
    txtContribuicao242.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Contribuicao_242)

    txtRemuneracao.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Remuneracao_Final)
    txtQuota.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Quota_Final)
    txtContribuicao.Text = FormatarTexto2CasaDecimais(linhaFicheiro.Contribuicao_Final)

    ' Process can only be chosen for a new line, situation code for a new line or one without a code (a line built from a salary that has none).
    txtProcesso.Enabled = (linhaFicheiro.PK_FicheiroCGAValor = 0)
    cmbCodigo.Enabled = (linhaFicheiro.PK_FicheiroCGAValor = 0 OrElse linhaFicheiro.FK_CodigoSituacao = 0)

    ' Only stored lines are compared on load. For a new line the difference label stays empty
    ' until the first recalculation.
    If linhaFicheiro.PK_FicheiroCGAValor <> 0 Then VerificaExistemDiferencas()

    ' Example with AnoVencimento 2015 and MesVencimento 6: an effect date in 2014 unlocks the
    ' boxes, 10-03-2015 unlocks them because 3 < 6, and 01-06-2015 leaves them as they are.
    If NovoRegisto = False Then
      If CDateMinha(linhaFicheiro.Data_Efeito).Year < AnoVencimento Then
        DesbloqueiaCamposTemporario()
      Else
        If CDateMinha(linhaFicheiro.Data_Efeito).Year = AnoVencimento And CDateMinha(linhaFicheiro.Data_Efeito).Month < MesVencimento Then DesbloqueiaCamposTemporario()
      End If

    End If

    ' Captions show the funding-source codes of the run. The same three calls identify the source
    ' in CalculaQuotaContribuicao and in Gravar.
    GBFF111.Text = " Fonte Financiamento " & FFService.GetFF_111(AnoVencimento, "")
    GBFF123.Text = " Fonte Financiamento " & FFService.GetFF_123(AnoVencimento, MesVencimento, "")
    GBFF242.Text = " Fonte Financiamento " & UtilVencimentosService.GetFF242(AnoVencimento)
    dirtyWarning.SetWarningsToEnableTo(True)
    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Read-only mode. It disables identity, codes, dates, hours, the four amount group boxes and the
  ''' save button; btCorrigirVencimento is left as it is.
  ''' </summary>
  Public Sub BloquearDados()
    txtProcesso.Enabled = False
    txtNome.Enabled = False
    txtNCGA.Enabled = False

    cmbCodigo.Enabled = False
    cmbMovimento.Enabled = False
    txtDataEfeito.Enabled = False

    txtDias.Enabled = False
    txtHC.Enabled = False
    txtHP.Enabled = False
    txtCategoria.Enabled = False

    GBFF111.Enabled = False
    GBFF123.Enabled = False
    GBFF242.Enabled = False
    gbFinal.Enabled = False
    BtGravar.Enabled = False
  End Sub

#End Region

#Region "Calculos"

  ''' <summary>
  ''' FF selects which source row is recomputed. It is compared first with the 111 code, then with
  ''' the 123 code, and any other value is treated as 242. The quota rate is the employee's discount
  ''' with id 2 divided by 100 and rounded to five places, so 11 becomes 0.11. The employer rate
  ''' comes from the employee but is replaced by the rate for the effect year when the effect date
  ''' is valid. The final row is then rebuilt from all three remunerations.
  ''' </summary>
  Private Sub CalculaQuotaContribuicao(ByVal FF As Integer)
    Dim TaxadeQuota As Double = UtilService.Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(linhaFicheiro.FK_Pessoal, 2, AnoVencimento, MesVencimento) / 100, 5)
    Dim TaxadeEntidadePatronal As Double = ServicoUtilVenc.DaValorDescontoEntidadeFuncionario(linhaFicheiro.FK_Pessoal, True, False)

    Dim StrRemuneracao111 As Double = 0
    Dim StrRemuneracao123 As Double = 0
    Dim StrRemuneracao242 As Double = 0

    Dim Ano As Integer = AnoVencimento
    ' A failure while reading the date is swallowed, so both rates keep the values derived from
    ' the salary year.
    Try
      If IsDate(txtDataEfeito.Text) Then
        Ano = CDateMinha(txtDataEfeito.Text).Year
        TaxadeEntidadePatronal = ServicoUtilVenc.GetTaxaCGAEntidadePatronal(Ano)
      End If
    Catch ex As Exception
    End Try

    Dim TaxadeQuotaOriginal As Double = TaxadeQuota
    ' For effect years up to 2010 the quota rate is fixed at 0.1 whatever the employee's discount,
    ' so a remuneration of 1000 gives a quota of 100.00.
    If Ano <= 2010 Then TaxadeQuota = 0.1
    Dim CodigoMovimento As String = ""
    If Not cmbCodigo.SelectedItem Is Nothing Then
      ' Despite the variable name, this reads the situation combo. Its text is built as "code »
      ' designation", so the first two characters are the start of Codigo_Situacao.
      CodigoMovimento = Mid(cmbCodigo.GetItemText(cmbCodigo.SelectedItem), 1, 2)
    End If
    If FF = FFService.GetFF_111(AnoVencimento, "") Then
      ' CheckCodigoMovimento9 applies the movement's sign rule and rewrites the box. With 1000, a
      ' quota rate of 0.11 and an employer rate of 0.2, the row becomes 110 and 200.
      If IsNumeric(txtRemuneracao111.Text) Then StrRemuneracao111 = CheckCodigoMovimento9(txtRemuneracao111, txtRemuneracao111.Text)
      ' For situation 61 only the quota is zeroed; the contribution is still computed.
      If CodigoMovimento = "61" Then
        txtQuota111.Text = "0"
      Else
        txtQuota111.Text = UtilService.Arredonda(StrRemuneracao111 * TaxadeQuota, 2)
      End If
      txtContribuicao111.Text = UtilService.Arredonda(StrRemuneracao111 * TaxadeEntidadePatronal, 2)
    ElseIf FF = FFService.GetFF_123(AnoVencimento, MesVencimento, "") Then
      If IsNumeric(txtRemuneracao123.Text) Then StrRemuneracao123 = CheckCodigoMovimento9(txtRemuneracao123, txtRemuneracao123.Text)
      If CodigoMovimento = "61" Then
        txtQuota123.Text = "0"
      Else
        txtQuota123.Text = UtilService.Arredonda(StrRemuneracao123 * TaxadeQuota, 2)
      End If
      txtContribuicao123.Text = UtilService.Arredonda(StrRemuneracao123 * TaxadeEntidadePatronal, 2)
    Else
      If IsNumeric(txtRemuneracao242.Text) Then StrRemuneracao242 = CheckCodigoMovimento9(txtRemuneracao242, txtRemuneracao242.Text)
      If CodigoMovimento = "61" Then
        txtQuota242.Text = "0"
      Else
        txtQuota242.Text = UtilService.Arredonda(StrRemuneracao242 * TaxadeQuota, 2)
      End If
      txtContribuicao242.Text = UtilService.Arredonda(StrRemuneracao242 * TaxadeEntidadePatronal, 2)
    End If

    ' All three boxes are re-read, including those not recomputed now, so the total reflects the
    ' current state of every source.
    If IsNumeric(txtRemuneracao111.Text) Then StrRemuneracao111 = CDbl(txtRemuneracao111.Text)
    If IsNumeric(txtRemuneracao123.Text) Then StrRemuneracao123 = CDbl(txtRemuneracao123.Text)
    If IsNumeric(txtRemuneracao242.Text) Then StrRemuneracao242 = CDbl(txtRemuneracao242.Text)

    ' The final quota is computed on the rounded sum, not summed from rounded parts, so it can
    ' differ by a cent. For example, 50.03 and 50.02 at 0.11 give 5.50 each (11.00 together),
    ' while 100.05 gives 11.01; VerificaExistemDiferencas then reports 0.01.
    txtRemuneracao.Text = CheckCodigoMovimento9(txtRemuneracao, UtilService.Arredonda(StrRemuneracao111 + StrRemuneracao123 + StrRemuneracao242, 2))
    If CodigoMovimento = "61" Then
      txtQuota.Text = "0"
    Else
      txtQuota.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda((StrRemuneracao111 + StrRemuneracao123 + StrRemuneracao242) * TaxadeQuota, 2))
    End If
    txtContribuicao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda((StrRemuneracao111 + StrRemuneracao123 + StrRemuneracao242) * TaxadeEntidadePatronal, 2))

    ' These situation codes zero every quota and contribution, overriding everything computed
    ' above; remunerations are kept.
    If CodigoMovimento = "81" OrElse CodigoMovimento = "04" OrElse CodigoMovimento = "00" OrElse CodigoMovimento = "09" OrElse CodigoMovimento = "58" OrElse CodigoMovimento = "59" Then
      txtQuota111.Text = "0"
      txtContribuicao111.Text = "0"

      txtQuota123.Text = "0"
      txtContribuicao123.Text = "0"

      txtQuota242.Text = "0"
      txtContribuicao242.Text = "0"

      txtQuota.Text = "0"
      txtContribuicao.Text = "0"
    End If

    VerificaExistemDiferencas()
  End Sub

  ''' <summary>
  ''' Sign rule. Movement 9 makes the value negative, for example 250 becomes -250 and the box shows
  ''' -250.00; any other movement makes it positive, so -250 becomes 250. With no movement selected
  ''' the value is returned unchanged and the box is not rewritten, and the same happens under
  ''' movement 9 when the value is already zero or negative. Callers pass box text, which is
  ''' converted to Double only after an IsNumeric check.
  ''' </summary>
  Private Function CheckCodigoMovimento9(ByVal txt As TextBox, ByVal Valor As Double) As Double
    If Not cmbMovimento.SelectedItem Is Nothing Then
      ' SelectedValue holds the ID column, which equals the shown digit, and it is compared here
      ' as a string.
      Dim CodMov As String = cmbMovimento.SelectedValue
      If CodMov = "9" Then
        If Valor > 0 Then
          Valor = -1 * Valor
          txt.Text = FormatarTexto2CasaDecimais(Valor)
          Return Valor
        Else
          Return Valor
        End If
      Else
        If Valor < 0 Then Valor = -1 * Valor
        txt.Text = FormatarTexto2CasaDecimais(Valor)
        Return Valor
      End If
    Else
      Return Valor
    End If
  End Function

  ''' <summary>
  ''' Recomputes only the final row from a remuneration typed straight into it. The source rows stay
  ''' as they are, so a difference against their sum is expected afterwards. The rates follow the
  ''' same rules as CalculaQuotaContribuicao, and the zeroing codes are checked before code 61.
  ''' </summary>
  Private Sub CalculaQuotaContribuicaoFinal()
    Dim TaxadeQuota As Double = UtilService.Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(linhaFicheiro.FK_Pessoal, 2, AnoVencimento, MesVencimento) / 100, 5)
    Dim TaxadeEntidadePatronal As Double = ServicoUtilVenc.DaValorDescontoEntidadeFuncionario(linhaFicheiro.FK_Pessoal, True, False)
    Dim StrRemuneracao As Double = 0
    Dim Ano As Integer = AnoVencimento

    Try
      If IsDate(txtDataEfeito.Text) Then
        Ano = CDateMinha(txtDataEfeito.Text).Year
        TaxadeEntidadePatronal = ServicoUtilVenc.GetTaxaCGAEntidadePatronal(Ano)
      End If
    Catch ex As Exception
    End Try

    Dim TaxadeQuotaOriginal As Double = TaxadeQuota
    If Ano <= 2010 Then TaxadeQuota = 0.1
    ' The sign rule runs before the codes are read, so the rewritten box and the calculation use
    ' the same signed value.
    If IsNumeric(txtRemuneracao.Text) Then StrRemuneracao = CheckCodigoMovimento9(txtRemuneracao, txtRemuneracao.Text)
    Dim CodigoMovimento As String = ""
    If Not cmbCodigo.SelectedItem Is Nothing Then
      CodigoMovimento = Mid(cmbCodigo.GetItemText(cmbCodigo.SelectedItem), 1, 2)
    End If
    If CodigoMovimento = "81" OrElse CodigoMovimento = "04" OrElse CodigoMovimento = "00" OrElse CodigoMovimento = "09" OrElse CodigoMovimento = "58" OrElse CodigoMovimento = "59" Then
      txtQuota.Text = "0"
      txtContribuicao.Text = "0"
    Else
      If CodigoMovimento = "61" Then
        txtQuota.Text = "0"
        txtContribuicao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(StrRemuneracao * TaxadeEntidadePatronal, 2))
      Else
        txtQuota.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(StrRemuneracao * TaxadeQuota, 2))
        txtContribuicao.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(StrRemuneracao * TaxadeEntidadePatronal, 2))
      End If
    End If
    VerificaExistemDiferencas()
  End Sub

  ''' <summary>
  ''' Computes the difference as final minus the rounded sum of the sources, separately for quota
  ''' and contribution; non-numeric boxes count as 0. For example, a final quota of 110.00 against
  ''' 60.00 + 49.50 + 0 gives 0.5 and a message about the quota only. The label is always
  ''' overwritten, and is empty when both differences are zero.
  ''' </summary>
  Private Sub VerificaExistemDiferencas()
    Dim QuotaF As Double = 0
    Dim QuotaF111 As Double = 0
    Dim QuotaF123 As Double = 0
    Dim QuotaF242 As Double = 0

    Dim ContribuicaoF As Double = 0
    Dim ContribuicaoF111 As Double = 0
    Dim ContribuicaoF123 As Double = 0
    Dim ContribuicaoF242 As Double = 0

    If IsNumeric(txtQuota.Text) Then QuotaF = CDbl(txtQuota.Text)
    If IsNumeric(txtQuota111.Text) Then QuotaF111 = CDbl(txtQuota111.Text)
    If IsNumeric(txtQuota123.Text) Then QuotaF123 = CDbl(txtQuota123.Text)
    If IsNumeric(txtQuota242.Text) Then QuotaF242 = CDbl(txtQuota242.Text)

    If IsNumeric(txtContribuicao111.Text) Then ContribuicaoF111 = CDbl(txtContribuicao111.Text)
    If IsNumeric(txtContribuicao123.Text) Then ContribuicaoF123 = CDbl(txtContribuicao123.Text)
    If IsNumeric(txtContribuicao242.Text) Then ContribuicaoF242 = CDbl(txtContribuicao242.Text)
    If IsNumeric(txtContribuicao.Text) Then ContribuicaoF = CDbl(txtContribuicao.Text)

    Dim Quota As Double = UtilService.Arredonda(QuotaF - UtilService.Arredonda(QuotaF111 + QuotaF123 + QuotaF242, 2), 2)
    Dim Contribuicao As Double = UtilService.Arredonda(ContribuicaoF - UtilService.Arredonda(ContribuicaoF111 + ContribuicaoF123 + ContribuicaoF242, 2), 2)
    Dim texto As String = ""
    If Quota <> 0 Then
      If Contribuicao <> 0 Then
        texto = "Existe uma diferença de " & Quota & "€ na Quota e " & Contribuicao & "€ na Contribuição"
      Else
        texto = "Existe uma diferença de " & Quota & "€ na Quota"
      End If
    Else
      If Contribuicao <> 0 Then
        texto = "Existe uma diferença de " & Contribuicao & "€ na Contribuição"
      End If
    End If

    lbDiferencas.Text = texto
    ' The button is shown only for a non-empty difference on a stored line that is tied to a
    ' salary, and only with edit permission. It is never hidden here, which is why the click
    ' handler checks the label again.
    If Trim(texto) <> "" AndAlso linhaFicheiro.FK_Vencimento <> 0 AndAlso linhaFicheiro.PK_FicheiroCGAValor <> 0 AndAlso confp.PEditar Then
      btCorrigirVencimento.Visible = True
    End If

  End Sub

#End Region

#Region "Combosp"

  ''' <summary>
  ''' ID is the situation PK and the shown text is "code » designation". Every Mid(...,1,2) on this
  ''' combo relies on the text starting with the code.
  ''' </summary>
  Private Sub PreencheCodigosSituacao()
    Dim oDTb As New DataTable
    oDTb.Columns.Add("ID", GetType(Int32))
    oDTb.Columns.Add("Valor", GetType(String))
    oDTb.AcceptChanges()

    For Each L As DALDTOs.DTOCodigoSituacaoCGA In ServicoUtilVencCGA.DaListaCodigosSituacaoCGA_Usados()
      oDTb.Rows.Add(New Object() {L.PK_CodigoSituacaoCGA, L.Codigo_Situacao & " » " & L.Designacao_Codigo})
    Next

    oDTb.AcceptChanges()

    Gui.FillCombo(cmbCodigo, oDTb, "Valor", "ID")
    ' Cleared so that only PopulateForm or the user selects a value.
    cmbCodigo.SelectedItem = Nothing
  End Sub

  ''' <summary>
  ''' Fixed movement list where ID and text are equal. Gravar stores the text and
  ''' RectificaVencimento sends the ID, so both carry the same digit.
  ''' </summary>
  Private Sub PreencheCodigosMovimento()
    Dim oDTb As New DataTable
    oDTb.Columns.Add("ID", GetType(Int32))
    oDTb.Columns.Add("Valor", GetType(String))
    oDTb.AcceptChanges()
    oDTb.Rows.Add(New Object() {0, "0"})
    oDTb.Rows.Add(New Object() {6, "6"})
    oDTb.Rows.Add(New Object() {7, "7"})
    oDTb.Rows.Add(New Object() {9, "9"})
    oDTb.AcceptChanges()
    Gui.FillCombo(cmbMovimento, oDTb, "Valor", "ID")
    cmbMovimento.SelectedItem = Nothing
  End Sub

#End Region

#Region "Guardar"

  ''' <summary>
  ''' Resolves a typed process number into an employee. Empty, "0", non-numeric input and a lookup
  ''' returning PK_Pessoal 0 are all rejected. On success it fills the name and the CGA number,
  ''' taken from the first discount with id 2 (the same id used for the quota rate). It also sets
  ''' linhaFicheiro.FK_Pessoal, which all rate lookups rely on.
  ''' </summary>
  Private Sub txtProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
    If Trim(txtProcesso.Text) = "" Or txtProcesso.Text = "0" Then
      MostraMessageBox("Ficheiro CGA", "Processo inválido")
      Exit Sub
    End If

    If Not IsNumeric(txtProcesso.Text) Then
      MostraMessageBox("Ficheiro CGA", "Processo inválido")
      Exit Sub
    End If

    Me.Cursor = Cursors.WaitCursor

    Dim dtoFuncionario As DALDTOs.DTODadosFuncIdentificacao = ServicoPessoal.GetDadosIdentificacaoPessoal(CInt(txtProcesso.Text))
    If dtoFuncionario.PK_Pessoal = 0 Then
      Me.Cursor = Cursors.Default
      MostraMessageBox("Ficheiro CGA", "Processo inválido")
      Exit Sub
    End If

    txtNome.Text = dtoFuncionario.Nome

    Dim Lista As List(Of DALDTOs.DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(dtoFuncionario.PK_Pessoal, False)
    ' If the employee has no such discount, txtNCGA stays empty and BtGravar_Click refuses to
    ' save.
    For Each L As DALDTOs.DTOPessoalDescontos In Lista
      If L.FK_Desconto = 2 Then
        txtNCGA.Text = L.NumBeneficiario
        Exit For
      End If
    Next

    linhaFicheiro.FK_Pessoal = dtoFuncionario.PK_Pessoal

    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' Any keystroke clears the name and number, so a changed process cannot be saved with the
  ''' previous beneficiary; Enter must load it again.
  ''' </summary>
  Private Sub txtProcesso_KeyPress(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles txtProcesso.KeyPress
    txtNome.Text = ""
    txtNCGA.Text = ""
  End Sub

  ''' <summary>
  ''' Each source box passes the code that CalculaQuotaContribuicao compares against, so the
  ''' matching row is the one recomputed.
  ''' </summary>
  Private Sub txtRemuneracao111_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao111.EnterKeyDown
    CalculaQuotaContribuicao(FFService.GetFF_111(AnoVencimento, ""))
  End Sub
  Private Sub txtRemuneracao123_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao123.EnterKeyDown
    CalculaQuotaContribuicao(FFService.GetFF_123(AnoVencimento, MesVencimento, ""))
  End Sub
  Private Sub txtRemuneracao242_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao242.EnterKeyDown
    CalculaQuotaContribuicao(InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento))
  End Sub

  ''' <summary>
  ''' Enter in the final box recomputes only the final row.
  ''' </summary>
  Private Sub txtRemuneracao_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao.EnterKeyDown
    CalculaQuotaContribuicaoFinal()
  End Sub

  Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click
    ' Effect dates later than the 28th of the salary month are rejected below; with month 3 of
    ' 2015 the limit is 28-03-2015.
    Dim DataFimMes As Date = CDateMinha("28" & "-" & (If(MesVencimento < 9, "0", "")) & MesVencimento & "-" & AnoVencimento)

    If Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Or Trim(txtNCGA.Text) = "" Then
      MostraMessageBox("Validação de Campos", "Não existe informação sobre o(a) Beneficiário(a)")
      Exit Sub
    End If

    ' Numbers shorter than seven characters are passed to the padding helper with width 7 and fill
    ' "0" before being saved.
    If Len(Trim(txtNCGA.Text)) < 7 Then
      txtNCGA.Text = UtilService.ColocaValoresParaPreencheString_Esquerda(txtNCGA.Text, 7, "0")
    End If

    If cmbCodigo.SelectedItem Is Nothing Then
      MostraMessageBox("Validação de Campos", "Não indicou o Código de Situação")
      Exit Sub
    End If

    ' Compares the situation ID, not the code text: ID 11 requires a category.
    If CInt(cmbCodigo.SelectedValue) = 11 And Trim(txtCategoria.Text) = "" Then
      MostraMessageBox("Validação de Campos", "Não indicou a Categoria")
      Exit Sub
    End If

    If Not IsDate(txtDataEfeito.Text) Then
      MostraMessageBox("Validação de Campos", "Não indicou a Data de Efeito")
      Exit Sub
    End If
    If CDateMinha(txtDataEfeito.Text).Year <= 1900 Then
      MostraMessageBox("Validação de Campos", "Data de Efeito inválida")
      Exit Sub
    End If
    If CDateMinha(txtDataEfeito.Text) > DataFimMes Then
      MostraMessageBox("Validação de Campos", "Data de Efeito inválida")
      Exit Sub
    End If

    If cmbMovimento.SelectedItem Is Nothing Then
      MostraMessageBox("Validação de Campos", "Não indicou o Movimento")
      Exit Sub
    End If
    ' More than 30 days is rejected, and a non-numeric entry is replaced by "0" so that Gravar
    ' stores a number.
    If IsNumeric(txtDias.Text) Then
      If CDbl(txtDias.Text) > 30 Then
        MostraMessageBox("Validação de Campos", "Número de Dias inválido")
        Exit Sub
      End If
    Else
      txtDias.Text = "0"
    End If

    Dim CodigoMovimento As String = Mid(cmbCodigo.GetItemText(cmbCodigo.SelectedItem), 1, 2)
    ' Except for situation codes 00 and 04, full-time and part-time hours cannot both be positive;
    ' zero or negative values pass.
    If CodigoMovimento <> "00" AndAlso CodigoMovimento <> "04" Then
      Dim HC As Double = If(IsNumeric(txtHC.Text), CDbl(txtHC.Text), 0)
      Dim HP As Double = If(IsNumeric(txtHP.Text), CDbl(txtHP.Text), 0)

      If HC > 0 AndAlso HP > 0 Then
        MostraMessageBox("Validação de Campos", "Não pode ter Horário Parcial e Horário Completo preenchidos")
        txtHC.Focus()
        Exit Sub
      End If
    End If

    Gravar()
  End Sub

  ''' <summary>
  ''' Expects the three quota boxes to hold numbers, because CDbl is applied to them directly. It
  ''' builds the funding-source text from the sources whose quota is non-zero, copies every box into
  ''' linhaFicheiro, saves it, closes the form and then raises the event.
  ''' </summary>
  Private Sub Gravar()
    Dim Ded As String = ""
    ' Only a 111 quota gives the 111 code, and 111 with 123 gives "111/123". When no quota is
    ' non-zero, it falls back to the 111 code.
    If CDbl(txtQuota111.Text) <> 0 Then Ded = FFService.GetFF_111(AnoVencimento, "")
    If CDbl(txtQuota123.Text) <> 0 Then
      If Trim(Ded) = "" Then
        Ded = FFService.GetFF_123(AnoVencimento, MesVencimento, "")
      Else
        Ded = FFService.GetFF_111(AnoVencimento, "") & "/" & FFService.GetFF_123(AnoVencimento, MesVencimento, "")
      End If
    End If
    If CDbl(txtQuota242.Text) <> 0 Then
      If Trim(Ded) = "" Then
        Ded = UtilVencimentosService.GetFF242(AnoVencimento)
      Else
        ' When a 242 quota is present and an earlier code was set, the result is always the 111
        ' code joined to the 242 code.
        Ded = FFService.GetFF_111(AnoVencimento, "") & "/" & UtilVencimentosService.GetFF242(AnoVencimento)
      End If
    End If
    If Trim(Ded) = "" Then
      Ded = FFService.GetFF_111(AnoVencimento, "")
    End If

    ' The employee's own record is updated only when the number differs from the one the line was
    ' loaded with.
    If linhaFicheiro.Numero_CGA <> txtNCGA.Text Then
      ServicoPessoal.ActualizaNumeroSS_CGA_ADSE(linhaFicheiro.FK_Pessoal, 4, txtNCGA.Text, UserHelper.LogUtilizadorIP)
    End If

    linhaFicheiro.Fonte_Financiamento = Ded

    linhaFicheiro.Numero_Processo = txtProcesso.Text
    linhaFicheiro.Nome_Beneficiario = txtNome.Text
    linhaFicheiro.Numero_CGA = txtNCGA.Text

    linhaFicheiro.FK_CodigoSituacao = CInt(cmbCodigo.SelectedValue)
    linhaFicheiro.Codigo_Situacao = Mid(cmbCodigo.GetItemText(cmbCodigo.SelectedItem), 1, 2)
    linhaFicheiro.Data_Efeito = txtDataEfeito.Text
    linhaFicheiro.Codigo_Movimento = cmbMovimento.GetItemText(cmbMovimento.SelectedItem)
    linhaFicheiro.Numero_Dias = txtDias.Text
    linhaFicheiro.Horario_Completo = If(IsNumeric(txtHC.Text), CDbl(txtHC.Text), 0)
    linhaFicheiro.Horario_Parcial = If(IsNumeric(txtHP.Text), CDbl(txtHP.Text), 0)
    linhaFicheiro.Categoria_Profissional = txtCategoria.Text

    linhaFicheiro.Remuneracao_111 = txtRemuneracao111.Text
    linhaFicheiro.Quota_111 = txtQuota111.Text
    linhaFicheiro.Contribuicao_111 = txtContribuicao111.Text

    linhaFicheiro._Remuneracao123 = txtRemuneracao123.Text
    linhaFicheiro._Quota123 = txtQuota123.Text
    linhaFicheiro._Contribuicao123 = txtContribuicao123.Text

    linhaFicheiro.Remuneracao_242 = txtRemuneracao242.Text
    linhaFicheiro.Quota_242 = txtQuota242.Text
    linhaFicheiro.Contribuicao_242 = txtContribuicao242.Text

    linhaFicheiro.Remuneracao_Final = txtRemuneracao.Text
    linhaFicheiro.Quota_Final = txtQuota.Text
    linhaFicheiro.Contribuicao_Final = txtContribuicao.Text

    ' Marks the stored line as manually changed, whichever path led here.
    linhaFicheiro._AlteracaoManual = True

    Dim Res As Integer = ServicoUtilVencCGA.GravaLinhaFicheiroCGA(pkFicheiroCGA, linhaFicheiro, True, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
    ' Stores the returned key so that listeners see the stored PK, including for a new line.
    linhaFicheiro.PK_FicheiroCGAValor = Res

    ' Handlers of GravouDados receive the line object, not the closed form's controls.
    Me.Close()
    Me.Dispose()

    RaiseEvent GravouDados(NovoRegisto, linhaFicheiro)
  End Sub


#End Region

#Region "Rectificar Vencimento"

  ''' <summary>
  ''' Works out the same differences as VerificaExistemDiferencas. When either one is non-zero, it
  ''' asks the service to adjust the stored salary, passing both the differences and the per-source
  ''' sums. It then adds the difference to a single source row so that the parts match the final
  ''' row, and saves through Gravar. Example: a final quota of 110.00 against a 111 quota of 109.99
  ''' gives 0.01, and the 111 quota becomes 110.00.
  ''' </summary>
  Private Sub RectificaVencimento()
    Me.Cursor = Cursors.WaitCursor

    Dim RemuneracaoF As Double = 0
    Dim QuotaF As Double = 0
    Dim Quota111 As Double = 0
    Dim Quota123 As Double = 0
    Dim Quota242 As Double = 0

    Dim ContribuicaoF As Double = 0
    Dim Contribuicao111 As Double = 0
    Dim Contribuicao123 As Double = 0
    Dim Contribuicao242 As Double = 0

    If IsNumeric(txtRemuneracao.Text) Then RemuneracaoF = CDbl(txtRemuneracao.Text)

    If IsNumeric(txtQuota.Text) Then QuotaF = CDbl(txtQuota.Text)
    If IsNumeric(txtQuota111.Text) Then Quota111 = CDbl(txtQuota111.Text)
    If IsNumeric(txtQuota123.Text) Then Quota123 = CDbl(txtQuota123.Text)
    If IsNumeric(txtQuota242.Text) Then Quota242 = CDbl(txtQuota242.Text)

    If IsNumeric(txtContribuicao111.Text) Then Contribuicao111 = CDbl(txtContribuicao111.Text)
    If IsNumeric(txtContribuicao123.Text) Then Contribuicao123 = CDbl(txtContribuicao123.Text)
    If IsNumeric(txtContribuicao242.Text) Then Contribuicao242 = CDbl(txtContribuicao242.Text)
    If IsNumeric(txtContribuicao.Text) Then ContribuicaoF = CDbl(txtContribuicao.Text)

    Dim Quota As Double = UtilService.Arredonda(QuotaF - UtilService.Arredonda(Quota111 + Quota123 + Quota242, 2), 2)
    Dim Contribuicao As Double = UtilService.Arredonda(ContribuicaoF - UtilService.Arredonda(Contribuicao111 + Contribuicao123 + Contribuicao242, 2), 2)

    ' Target row: 111 when its quota is non-zero, otherwise 123 when its quota or contribution is
    ' non-zero, otherwise 242.
    Dim ExistiaQuota As Boolean = (Quota111 <> 0)

    If Quota <> 0 Or Contribuicao <> 0 Then
      Dim _Quota As Double = UtilService.Arredonda(Quota111 + Quota123 + Quota242, 2)
      Dim _Contribuicao As Double = UtilService.Arredonda(Contribuicao111 + Contribuicao123 + Contribuicao242, 2)
      ServicoUtilVencCGA.RectificaVencimentoDiferencasFicheiroCGA(linhaFicheiro.PK_FicheiroCGAValor, linhaFicheiro.FK_Pessoal, linhaFicheiro.FK_Vencimento, ExistiaQuota, 0, Quota, Contribuicao, RemuneracaoF, _Quota, _Contribuicao, CInt(cmbCodigo.SelectedValue), CInt(cmbMovimento.SelectedValue), txtDataEfeito.Text, UserHelper.LogUtilizadorIP, AnoVencimento)
    End If

    If ExistiaQuota = True Then
      ' CDbl reads the box directly, so the target row's boxes must be numeric. Adding a zero
      ' difference leaves the value unchanged.
      txtQuota111.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(CDbl(txtQuota111.Text) + Quota, 2))
      txtContribuicao111.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(CDbl(txtContribuicao111.Text) + Contribuicao, 2))
    Else
      Dim _existiaQuota As Boolean = False
      If Quota123 <> 0 OrElse Contribuicao123 <> 0 Then _existiaQuota = True

      If _existiaQuota = True Then
        txtQuota123.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(CDbl(txtQuota123.Text) + Quota, 2))
        txtContribuicao123.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(CDbl(txtContribuicao123.Text) + Contribuicao, 2))
      Else
        txtQuota242.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(CDbl(txtQuota242.Text) + Quota, 2))
        txtContribuicao242.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(CDbl(txtContribuicao242.Text) + Contribuicao, 2))
      End If
    End If

    ' Saves, closes and raises GravouDados even when no difference remained.
    Gravar()
    Me.Cursor = Cursors.Default
  End Sub

  ''' <summary>
  ''' RectificaVencimento runs only through the Yes handler of the confirmation dialog. It never
  ''' runs when the label is empty or the line is not tied to a salary.
  ''' </summary>
  Private Sub btCorrigirVencimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCorrigirVencimento.Click
    If Trim(lbDiferencas.Text) = "" Or linhaFicheiro.FK_Vencimento = 0 Then Exit Sub

    Dim texto As String = ""
    texto = "Atenção!" & Chr(13) & Chr(10)
    texto &= "Esta operação vai alterar os valores (já gravados) do vencimento, relativos ao Desconto para a CGA." & Chr(13) & Chr(10)
    texto &= Chr(13) & Chr(10) & " - Pretende continuar?"

    Dim Msg As New MyYesOrNoMessageBox
    Msg.TituloMensagem = "Rectificar Diferenças"
    Msg.ConteudoMensagem = texto
    AddHandler Msg.BotaoSimClicked, AddressOf RectificaVencimento
    Msg.ShowDialog()

  End Sub

#End Region

#Region "UserHelper"

  ''' <summary>
  ''' Users of the program type get a profile built locally. Other users get the profile whose menu
  ''' and submenu match Grupo and NomeDescritivo, and BtGravar is shown only when that profile
  ''' allows creating or editing.
  ''' </summary>
  Private Sub DefineAcesso()
    If UserHelper.TipoUtilizadorProgramaInovar Then
      confp = New DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
    Else
      confp = UserHelper.LPerfis_Acesso_.Find(Function(x) (x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo))
      BtGravar.Visible = (confp.PCriar OrElse confp.PEditar)
    End If
  End Sub

#End Region

  ''' <summary>
  ''' Situation ID 35 disables every amount box and any other ID enables them all. This applies only
  ''' while the combo is enabled, that is, for a new line or a line without a code. Only Enabled is
  ''' changed; ReadOnly is left as it is.
  ''' </summary>
  Private Sub cmbCodigo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCodigo.SelectedValueChanged
    If Not cmbCodigo.SelectedItem Is Nothing Then
      If cmbCodigo.Enabled Then
        Dim CodigoMovimento As Integer = CInt(cmbCodigo.SelectedValue)
        If CodigoMovimento = 35 Then
          txtRemuneracao111.Enabled = False
          txtQuota111.Enabled = False
          txtContribuicao111.Enabled = False

          txtRemuneracao123.Enabled = False
          txtQuota123.Enabled = False
          txtContribuicao123.Enabled = False

          txtRemuneracao242.Enabled = False
          txtQuota242.Enabled = False
          txtContribuicao242.Enabled = False

          txtRemuneracao.Enabled = False
          txtQuota.Enabled = False
          txtContribuicao.Enabled = False
        Else
          txtRemuneracao111.Enabled = True
          txtQuota111.Enabled = True
          txtContribuicao111.Enabled = True

          txtRemuneracao123.Enabled = True
          txtQuota123.Enabled = True
          txtContribuicao123.Enabled = True

          txtRemuneracao242.Enabled = True
          txtQuota242.Enabled = True
          txtContribuicao242.Enabled = True

          txtRemuneracao.Enabled = True
          txtQuota.Enabled = True
          txtContribuicao.Enabled = True
        End If

      End If
    End If
  End Sub

  ''' <summary>
  ''' The dirty warning is wired here, before PopulateForm runs, so it must already be attached when
  ''' PopulateForm records the original state.
  ''' </summary>
  Private Sub JCGA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    dirtyWarning.SetWarningControl(Me.BtGravar)
    dirtyWarning.SetControlsToHandlerWhenDirty(Me)
  End Sub
End Class
