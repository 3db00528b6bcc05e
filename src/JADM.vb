' Edits a single line of an ADM deduction file and saves it. PopulateForm copies a
' DTOLinhaFicheiroADM into the controls. Pressing Enter on the process number looks up the
' employee and fills the identification fields and the rate. Pressing Enter on a remuneration box
' recalculates that funding source's deduction and the totals. BtGravar validates the form and
' hands over to Gravar, which writes the controls back into the line, saves it through
' sADMService, closes the form and raises GravouDados. The fields AnoVencimento and MesVencimento
' must be set before PopulateForm runs, because every funding-source code and the rate lookup are
' computed from them.
Imports InovarServices

Partial Public Class JADM
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Grupo and NomeDescritivo also feed the confp initializer and are the keys DefineAcesso
    ''' matches against the user's access profiles, so changing either text changes which permission
    ''' entry is found.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "ADSE"
        End Get
    End Property
    ''' <summary>
    ''' Raised at the end of Gravar, after the form is closed and disposed; NovoRegisto tells
    ''' receivers whether the line was inserted, and the line carries the key returned by the save.
    ''' </summary>
    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroADM)

    ''' <summary>
    ''' Read by every call that computes a funding-source code and by the rate lookup, so both must
    ''' hold the processing year and month before PopulateForm.
    ''' </summary>
    Public AnoVencimento As Integer
    Public MesVencimento As Integer

    ''' <summary>
    ''' A fraction, not a percentage (e.g. 0.035), multiplied by remuneration in CalculaQuota and
    ''' CalculaQuotaFinal; it comes from the loaded line and can be replaced by the process lookup.
    ''' </summary>
    Dim TaxaADM As Double = 0
    ''' <summary>
    ''' True only while PopulateForm runs, so cmbTransferencia_SelectedValueChanged ignores the
    ''' programmatic selection and does not overwrite the loaded NIPC.
    ''' </summary>
    Dim Inicio As Boolean = False
    ''' <summary>
    ''' Set in PopulateForm from a zero primary key; decides whether Gravar stores TaxaADM and is
    ''' passed to GravouDados.
    ''' </summary>
    Dim NovoRegisto As Boolean = False
    ''' <summary>
    ''' Replaced in DefineAcesso, which PopulateForm calls before anything reads the permissions.
    ''' </summary>
    Dim confp As New InovarServices.DALDTOs.configuracaodeAcesso(0, Me.NomeDescritivo, 0, Me.Grupo, "", True, True, True, False, "")

    ''' <summary>
    ''' Classe com a funcionalidade de avisar sobre alterações de dados por gravar
    ''' neste formulário
    ''' </summary>
    ''' <remarks></remarks>
    Dim dirtyWarning As WarningOnDirty = New WarningOnDirty()

    Dim sADMService As InovarServices.Pessoal.ADMService = New InovarServices.Pessoal.ADMService()
    Dim ServicoPessoal As InovarServices.Pessoal.PessoalService = New InovarServices.Pessoal.PessoalService()
    Dim ServicoUtilVenc As InovarServices.Pessoal.UtilVencimentosService = New InovarServices.Pessoal.UtilVencimentosService()

    ''' <summary>
    ''' The line being edited: the process lookup sets its _FKPessoal, and Gravar overwrites its
    ''' fields before saving it and passing it in the event.
    ''' </summary>
    Dim _linhaFicheiro As InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroADM
    Dim _pkFicheiroADM As Integer
    ''' <summary>
    ''' Loads the line into the form; the caller supplies the parent file key that Gravar saves
    ''' under.
    ''' </summary>
    Public Sub PopulateForm(ByVal pkFicheiroADM As Integer, ByVal linhaFicheiro As InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroADM)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Inicio = True

        ' Dirty tracking is off while the controls are filled, so the loaded values do not count
        ' as unsaved changes; it is turned back on at the end.
        Me.dirtyWarning.SetWarningsToEnableTo(False)

        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        _pkFicheiroADM = pkFicheiroADM
        _linhaFicheiro = linhaFicheiro

        ' Runs first so the save button's visibility reflects the user's permissions before the
        ' data appears.
        DefineAcesso()

        ' Captions show the funding-source codes for the current year (and month for 123);
        ' CalculaQuota and Gravar compute the same codes again instead of reading them from here.
        GBFF111.Text = " Fonte Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
        GBFF123.Text = " Fonte Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
        GBFF242.Text = " Fonte Financiamento " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)

        Me.txtProcesso.Validator = Utils.PositiveInteger()
        Me.txtNIF.Validator = Utils.PositiveInteger()
        Me.txtAnoReporte.Validator = Utils.PositiveInteger()
        Me.txtMesReporte.Validator = Utils.PositiveInteger()
        Me.txtNIPCTransferencia.Validator = Utils.PositiveInteger()
        Me.txtRemuneracao111.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtRemuneracao123.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtRemuneracao242.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtRemuneracao.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtDesconto111.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtDesconto123.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtDesconto242.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtDesconto.Validator = Utils.PositiveAndNegativeDecimal_V2()

        ' The combos must be filled before SelectedValue is assigned below, otherwise no item
        ' matches the stored value.
        PreencheComboTipoMovimento()
        PreencheComboTransferencia()

        NovoRegisto = (linhaFicheiro._PKLinhaFicheiroADM = 0)

        Me.txtProcesso.Text = _linhaFicheiro._NumeroProcesso
        Me.txtNome.Text = _linhaFicheiro._NomeBeneficiario
        Me.txtNIF.Text = _linhaFicheiro._NIFBeneficiario
        Me.txtNUB.Text = _linhaFicheiro._NUBBeneficiario
        Me.txtNISS.Text = _linhaFicheiro._NISSBeneficiario
        Me.txtNCGA.Text = If(Trim(_linhaFicheiro._NCGABeneficiario) = "", "", _linhaFicheiro._NCGABeneficiario)
        ' _AnoMesReporte holds the year in its first four characters and the month in the next
        ' two; Gravar concatenates the two boxes back in the same order.
        Me.txtAnoReporte.Text = Mid(_linhaFicheiro._AnoMesReporte, 1, 4)
        Me.txtMesReporte.Text = Mid(_linhaFicheiro._AnoMesReporte, 5, 2)

        Me.cmbTipoMovimento.SelectedValue = _linhaFicheiro._TipoMovimento
        Me.cmbTransferencia.SelectedValue = _linhaFicheiro._TipoTransferencia
        Me.txtNIPCTransferencia.Text = _linhaFicheiro._NIPCTransferencia
        Me.txtDataTransferencia.Text = _linhaFicheiro._DataTransferencia
        ' Set directly because Inicio stops the combo handler from doing it during loading.
        Me.GBTransferencia.Visible = Not (_linhaFicheiro._TipoTransferencia = 0)

        Me.txtRemuneracao111.Text = _linhaFicheiro._Remun111Valor
        Me.txtRemuneracao123.Text = _linhaFicheiro._Remun123Valor
        Me.txtRemuneracao242.Text = _linhaFicheiro._Remun242Valor
        Me.txtRemuneracao.Text = _linhaFicheiro._RemuneracaoFinal

        Me.txtDesconto111.Text = _linhaFicheiro._Desconto111Valor
        Me.txtDesconto123.Text = _linhaFicheiro._Desconto123Valor
        Me.txtDesconto242.Text = _linhaFicheiro._Desconto242Valor
        Me.txtDesconto.Text = _linhaFicheiro._DescontoFinal

        ' The stored rate is kept for existing lines; for a new line a process lookup may replace
        ' it.
        TaxaADM = _linhaFicheiro._TaxaBeneficiario

        ' The process number can only be edited on a new line, so the lookup, which changes the
        ' rate and _FKPessoal, cannot run on a saved one. BloquearDados must run after this, or
        ' this line re-enables the box.
        Me.txtProcesso.Enabled = (_linhaFicheiro._PKLinhaFicheiroADM = 0)

        If _linhaFicheiro._PKLinhaFicheiroADM <> 0 Then
            VerificaExistemDiferencas()
        End If

        Inicio = False

        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' FF names the funding source whose remuneration was just edited. Only that deduction is
    ''' recalculated; the totals are then rebuilt from all three boxes. The total deduction is the
    ''' rounded sum times the rate, not the sum of the rounded parts. For example, with a rate of
    ''' 0.035 and 100.20 in two boxes, each part is 3.51, giving 7.02, but the total is 200.40 ×
    ''' 0.035 = 7.014, rounded to 7.01. The check at the end reports that one-cent gap.
    ''' </summary>
    Private Sub CalculaQuota(ByVal FF As Integer)
        Dim v111 As Double = 0
        Dim v123 As Double = 0
        Dim v242 As Double = 0

        ' Codes are compared in order and only the first match runs, so if two sources shared a
        ' code only the 111 branch would recalculate. Non-numeric remuneration text counts as 0.
        Select Case FF
            Case InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
                If IsNumeric(txtRemuneracao111.Text) Then v111 = CDbl(txtRemuneracao111.Text)
                txtDesconto111.Text = InovarServices.GLOBAL_.UtilService.Arredonda(v111 * TaxaADM, 2)
            Case InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
                If IsNumeric(txtRemuneracao123.Text) Then v123 = CDbl(txtRemuneracao123.Text)
                txtDesconto123.Text = InovarServices.GLOBAL_.UtilService.Arredonda(v123 * TaxaADM, 2)
            Case InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
                If IsNumeric(txtRemuneracao242.Text) Then v242 = CDbl(txtRemuneracao242.Text)
                txtDesconto242.Text = InovarServices.GLOBAL_.UtilService.Arredonda(v242 * TaxaADM, 2)
        End Select

        ' All three are re-read because the Select only parsed the edited box.
        If IsNumeric(txtRemuneracao111.Text) Then v111 = CDbl(txtRemuneracao111.Text)
        If IsNumeric(txtRemuneracao123.Text) Then v123 = CDbl(txtRemuneracao123.Text)
        If IsNumeric(txtRemuneracao242.Text) Then v242 = CDbl(txtRemuneracao242.Text)

        txtRemuneracao.Text = InovarServices.GLOBAL_.UtilService.Arredonda(v111 + v123 + v242, 2)
        txtDesconto.Text = InovarServices.GLOBAL_.UtilService.Arredonda((v111 + v123 + v242) * TaxaADM, 2)

        VerificaExistemDiferencas()
    End Sub
    ''' <summary>
    ''' Used when the total remuneration is typed directly. Only the total deduction follows it; the
    ''' per-source deductions stay as they were, so a difference message is likely.
    ''' </summary>
    Private Sub CalculaQuotaFinal()
        Dim v As Double = 0

        If IsNumeric(txtRemuneracao.Text) Then v = CDbl(txtRemuneracao.Text)
        txtDesconto.Text = InovarServices.GLOBAL_.UtilService.Arredonda(v * TaxaADM, 2)

        VerificaExistemDiferencas()
    End Sub

    ''' <summary>
    ''' Compares the total deduction with the rounded sum of the three per-source deductions. Blank
    ''' or non-numeric boxes count as 0. For example, 7.01 − 7.02 gives −0.01 and the message shows
    ''' it; a zero difference clears the label. The message is informational only and does not block
    ''' saving.
    ''' </summary>
    Private Sub VerificaExistemDiferencas()
        Dim vDesconto As Double = 0
        Dim v111 As Double = 0
        Dim v123 As Double = 0
        Dim v242 As Double = 0

        If IsNumeric(Me.txtDesconto.Text) Then vDesconto = CDbl(Me.txtDesconto.Text)
        If IsNumeric(Me.txtDesconto111.Text) Then v111 = CDbl(Me.txtDesconto111.Text)
        If IsNumeric(Me.txtDesconto123.Text) Then v123 = CDbl(Me.txtDesconto123.Text)
        If IsNumeric(Me.txtDesconto242.Text) Then v242 = CDbl(Me.txtDesconto242.Text)

        Dim Dif As Double = InovarServices.GLOBAL_.UtilService.Arredonda(vDesconto - InovarServices.GLOBAL_.UtilService.Arredonda(v111 + v123 + v242, 2), 2)

        Dim msg As String = ""
        If Dif <> 0 Then
            msg = "Existe uma diferença de " & Dif & "€ no Desconto"
        End If

        Me.lbDiferencas.Text = msg
    End Sub
    ''' <summary>
    ''' Offers movement types 0 and 9, shown as their own digits. Nothing is selected afterwards,
    ''' and BtGravar refuses to save until one is chosen.
    ''' </summary>
    Private Sub PreencheComboTipoMovimento()
        Dim dt As System.Data.DataTable

        dt = New System.Data.DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Valor", GetType(System.String))

        dt.AcceptChanges()

        dt.Rows.Add(0, "0")
        dt.Rows.Add(9, "9")

        dt.AcceptChanges()

        Gui.FillCombo(Me.cmbTipoMovimento, dt, "Valor", "ID")

        Me.cmbTipoMovimento.SelectedItem = Nothing
    End Sub

    ''' <summary>
    ''' Transfer types 0 to 3. Nothing is selected initially, and Gravar treats no selection as type
    ''' 0.
    ''' </summary>
    Private Sub PreencheComboTransferencia()
        Dim dt As System.Data.DataTable

        dt = New System.Data.DataTable
        dt.Columns.Add("ID", GetType(System.Int32))
        dt.Columns.Add("Valor", GetType(System.String))

        dt.AcceptChanges()

        dt.Rows.Add(0, "Não Aplicável")
        dt.Rows.Add(1, "Nova Entidade")
        dt.Rows.Add(2, "Aposentação")
        dt.Rows.Add(3, "Falecimento")

        dt.AcceptChanges()

        Gui.FillCombo(Me.cmbTransferencia, dt, "Valor", "ID")

        Me.cmbTransferencia.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Shows the transfer group for types 1 to 3 and hides it for 0. That matters because BtGravar
    ''' checks the transfer date only while the group is visible. Type 3 also fills the NIPC box
    ''' with a fixed value; other values change nothing.
    ''' </summary>
    Private Sub cmbTransferencia_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTransferencia.SelectedValueChanged
        If Inicio Or cmbTransferencia.SelectedItem Is Nothing Then Exit Sub

        Select Case CInt(Me.cmbTransferencia.SelectedValue)
            Case 0
                GBTransferencia.Visible = False
            Case 1, 2
                GBTransferencia.Visible = True
            Case 3
                Me.txtNIPCTransferencia.Text = "000000001"
                GBTransferencia.Visible = True
        End Select
    End Sub
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        ' Blank and exactly "0" are rejected here; text such as "00" passes, but the lookup then
        ' returns key 0 and is rejected below.
        If Trim(txtProcesso.Text) = "" Or txtProcesso.Text = "0" Then
            Utils.MostraMessageBox("Ficheiro ADSE", "Processo inválido")
            Exit Sub
        End If

        If Not IsNumeric(txtProcesso.Text) Then
            Utils.MostraMessageBox("Ficheiro ADSE", "Processo inválido")
            Exit Sub
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' A returned PK_Pessoal of 0 means no employee was found for that process number.
        Dim DFI As InovarServices.DALDTOs.DTODadosFuncIdentificacao = ServicoPessoal.GetDadosIdentificacaoPessoal(CInt(Me.txtProcesso.Text))
        If DFI.PK_Pessoal = 0 Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            Utils.MostraMessageBox("Ficheiro ADSE", "Processo inválido")
            Exit Sub
        End If

        ' The name is cut to 60 characters, and the NIF is left-padded with zeros to 9 digits.
        txtNome.Text = Mid(DFI.Nome, 1, 60)
        txtNIF.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(ServicoPessoal.GetNIFPessoal(DFI.PK_Pessoal), 9, "0")

        Dim t As System.Collections.Generic.List(Of InovarServices.DALDTOs.DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(DFI.PK_Pessoal, False)
        ' The ADM deduction id is fetched once, before the loop, and each deduction is compared
        ' against it.
        Dim IDADM As Integer = ServicoUtilVenc.DaIDDescontoADM()
        For Each PD As InovarServices.DALDTOs.DTOPessoalDescontos In t
            ' The ADM deduction (abbreviation ADM, as PE101 relates it) supplies the NUB and the rate,
            ' discount 2 the NCGA and discount 21 the NISS. Letters are stripped and the numbers
            ' left-padded with zeros. Without an ADM deduction, TaxaADM keeps its previous value.
            Select Case PD.FK_Desconto
                Case IDADM
                    Me.txtNUB.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(InovarServices.GLOBAL_.UtilService.RetiraLetrasDaString(PD.NumBeneficiario), 9, "0")
                    ' The percentage (the record's, else the deduction's rate, as the salary takes it)
                    ' becomes a fraction rounded to 5 places, e.g. 3.5 becomes 0.035.
                    TaxaADM = InovarServices.GLOBAL_.UtilService.Arredonda(ServicoUtilVenc.DaValorDoDescontoFuncionario(DFI.PK_Pessoal, PD.FK_Desconto, AnoVencimento, MesVencimento) / 100, 5)
                Case 2
                    If Trim(PD.NumBeneficiario) <> "" Then
                        Me.txtNCGA.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(InovarServices.GLOBAL_.UtilService.RetiraLetrasDaString(PD.NumBeneficiario), 7, "0")
                    End If
                Case 21
                    If Trim(PD.NumBeneficiario) <> "" Then
                        Me.txtNISS.Text = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(InovarServices.GLOBAL_.UtilService.RetiraLetrasDaString(PD.NumBeneficiario), 11, "0")
                    End If
            End Select
        Next

        ' Recorded so Gravar updates the NIF and NUB of this employee, not the one originally on
        ' the line.
        _linhaFicheiro._FKPessoal = DFI.PK_Pessoal

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Any keystroke in the process box wipes the identity fields, so data from an earlier lookup
    ''' cannot be saved under a new number. BtGravar then rejects the form until Enter triggers a
    ''' fresh lookup.
    ''' </summary>
    Private Sub txtProcesso_KeyPress(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles txtProcesso.KeyPress
        txtNome.Text = ""
        txtNCGA.Text = ""
        txtNIF.Text = ""
        txtNISS.Text = ""
        txtNUB.Text = ""
    End Sub

    ''' <summary>
    ''' Each remuneration box passes its own funding-source code, so CalculaQuota knows which
    ''' deduction to recalculate.
    ''' </summary>
    Private Sub txtRemuneracao111_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao111.EnterKeyDown
        CalculaQuota(InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, ""))
    End Sub
    Private Sub txtRemuneracao123_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao123.EnterKeyDown
        CalculaQuota(InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, ""))
    End Sub
    Private Sub txtRemuneracao242_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao242.EnterKeyDown
        CalculaQuota(InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento))
    End Sub
    Private Sub txtRemuneracao_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRemuneracao.EnterKeyDown
        CalculaQuotaFinal()
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing a message and, where there is
    ''' one, focusing the offending box. Gravar runs only when everything passes.
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click
        If Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Or Trim(txtNIF.Text) = "" Or Trim(txtNUB.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não existe informação sobre o(a) Beneficiário(a)")
            Exit Sub
        End If
        If cmbTipoMovimento.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Tipo de Movimento")
            Exit Sub
        End If
        If Not IsNumeric(Me.txtNIF.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o NIF")
            Me.txtNIF.Focus()
            Exit Sub
        End If
        If Not InovarServices.GLOBAL_.UtilService.ValidaNIF(CInt(txtNIF.Text)) Then
            Utils.MostraMessageBox("Validação de Campos", "NIF inválido")
            Me.txtNIF.Focus()
            Exit Sub
        End If
        If Trim(Me.txtNUB.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o NUB")
            Me.txtNUB.Focus()
            Exit Sub
        End If
        If Trim(Me.txtAnoReporte.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            Me.txtAnoReporte.Focus()
            Exit Sub
        End If
        ' The year must be exactly four characters and at least 1900; the month must be exactly
        ' two characters between 1 and 12, so "3" is rejected and "03" accepted.
        If Len(Me.txtAnoReporte.Text) <> 4 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            Me.txtAnoReporte.Focus()
            Exit Sub
        End If
        If CInt(Me.txtAnoReporte.Text) < 1900 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            Me.txtAnoReporte.Focus()
            Exit Sub
        End If
        If Trim(Me.txtMesReporte.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            Me.txtMesReporte.Focus()
            Exit Sub
        End If
        If Len(Me.txtMesReporte.Text) <> 2 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            Me.txtMesReporte.Focus()
            Exit Sub
        End If
        If CInt(Me.txtMesReporte.Text) <= 0 Or CInt(Me.txtMesReporte.Text) > 12 Then
            Utils.MostraMessageBox("Validação de Campos", "Ano/Mês Reporte inválido")
            Me.txtMesReporte.Focus()
            Exit Sub
        End If

        ' The transfer date is required and must have a year after 1900, but only while the
        ' transfer group is visible, i.e. for a nonzero transfer type.
        If Me.GBTransferencia.Visible Then
            If Not IsDate(Me.txtDataTransferencia.Text) Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou a Data de Transferencia")
                Me.txtDataTransferencia.Focus()
                Exit Sub
            End If
            If Utils.CDateMinha(Me.txtDataTransferencia.Text).Year <= 1900 Then
                Utils.MostraMessageBox("Validação de Campos", "Data de Transferencia inválida")
                Me.txtDataTransferencia.Focus()
                Exit Sub
            End If
        End If

        Gravar()

    End Sub
    ''' <summary>
    ''' Blank or whitespace text gives 0; any other text goes through CDbl.
    ''' </summary>
    Private Function ValorCampo(ByVal Texto As String) As Double
        If Trim(Texto) = "" Then Return 0
        Return CDbl(Texto)
    End Function
    ''' <summary>
    ''' Copies the form into _linhaFicheiro, updates the employee's NIF and ADM number when they
    ''' changed, saves the line and closes the form.
    ''' </summary>
    Private Sub Gravar()
        ' Builds a slash-joined list of the funding-source codes whose deduction is nonzero, in
        ' the order 111, 123, 242; with 111 and 242 nonzero it becomes "code111/code242", and with
        ' all zero it stays empty.
        Dim FonteFinanciamento As String = ""
        If ValorCampo(Me.txtDesconto111.Text) <> 0 Then
            FonteFinanciamento = InovarServices.GLOBAL_.FFService.GetFF_111(AnoVencimento, "")
        End If
        If ValorCampo(Me.txtDesconto123.Text) <> 0 Then
            If Trim(FonteFinanciamento) = "" Then
                FonteFinanciamento = InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
            Else
                FonteFinanciamento += "/" & InovarServices.GLOBAL_.FFService.GetFF_123(AnoVencimento, MesVencimento, "")
            End If
        End If
        If ValorCampo(Me.txtDesconto242.Text) <> 0 Then
            If Trim(FonteFinanciamento) = "" Then
                FonteFinanciamento = InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
            Else
                FonteFinanciamento = FonteFinanciamento & "/" & InovarServices.Pessoal.UtilVencimentosService.GetFF242(AnoVencimento)
            End If
        End If

        Dim NUB As String = Trim(Me.txtNUB.Text)
        Dim NISS As String = Trim(Me.txtNISS.Text)
        Dim NCGA As String = Trim(Me.txtNCGA.Text)

        If NUB <> "" Then
            ' The NUB is stored padded to 13 digits, so a 9-digit number from the lookup gains
            ' four leading zeros, e.g. 123456789 becomes 0000123456789. The NISS is padded to 11
            ' and the NCGA to 7.
            NUB = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(NUB, 13, "0")
        End If
        If NISS <> "" Then
            NISS = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(NISS, 11, "0")
        End If
        If NCGA <> "" Then
            NCGA = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(NCGA, 7, "0")
        End If

        Dim TipoTransferencia As Integer = 0
        Dim NIPCTransferencia As String = ""
        Dim DataTransferencia As String = ""

        ' With no transfer selected, or type 0, the NIPC and date are saved empty even if the
        ' boxes hold text.
        If Not Me.cmbTransferencia.SelectedItem Is Nothing Then
            TipoTransferencia = CInt(Me.cmbTransferencia.SelectedValue)
            If TipoTransferencia <> 0 Then
                NIPCTransferencia = InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(Me.txtNIPCTransferencia.Text, 9, "0")
                DataTransferencia = Me.txtDataTransferencia.Text
            End If
        End If

        ' The employee's master record is updated before the line is saved. The stored NIF is
        ' compared as text with the box, so a difference in leading zeros also counts as a change.
        If CStr(_linhaFicheiro._NIFBeneficiario) <> txtNIF.Text Then
            ServicoPessoal.ActualizaNIFFuncionario(_linhaFicheiro._FKPessoal, CInt(txtNIF.Text), UserHelper.LogUtilizadorIP)
        End If
        ' The comparison uses the NUB after padding to 13, so a stored value with different
        ' padding triggers an update.
        If _linhaFicheiro._NUBBeneficiario <> NUB Then
            ServicoUtilVenc.ActualizaNumeroDescontoFuncionario(_linhaFicheiro._FKPessoal, ServicoUtilVenc.DaIDDescontoADM(), NUB) ' the number of the ADM deduction the lookup took it from
        End If

        _linhaFicheiro._NumeroProcesso = CInt(Me.txtProcesso.Text)
        _linhaFicheiro._NomeBeneficiario = Me.txtNome.Text
        _linhaFicheiro._NIFBeneficiario = CInt(InovarServices.GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(txtNIF.Text, 9, "0"))
        _linhaFicheiro._NUBBeneficiario = NUB
        _linhaFicheiro._NCGABeneficiario = NCGA
        _linhaFicheiro._NISSBeneficiario = NISS
        _linhaFicheiro._AnoMesReporte = Me.txtAnoReporte.Text & Me.txtMesReporte.Text
        _linhaFicheiro._TipoMovimento = CInt(Me.cmbTipoMovimento.SelectedValue)
        _linhaFicheiro._TipoTransferencia = TipoTransferencia
        _linhaFicheiro._NIPCTransferencia = NIPCTransferencia
        _linhaFicheiro._DataTransferencia = DataTransferencia
        _linhaFicheiro._FonteFinanciamento = FonteFinanciamento

        _linhaFicheiro._Remun111Valor = ValorCampo(Me.txtRemuneracao111.Text)
        _linhaFicheiro._Desconto111Valor = ValorCampo(Me.txtDesconto111.Text)
        _linhaFicheiro._Remun123Valor = ValorCampo(Me.txtRemuneracao123.Text)
        _linhaFicheiro._Desconto123Valor = ValorCampo(Me.txtDesconto123.Text)
        _linhaFicheiro._Remun242Valor = ValorCampo(Me.txtRemuneracao242.Text)
        _linhaFicheiro._Desconto242Valor = ValorCampo(Me.txtDesconto242.Text)
        _linhaFicheiro._RemuneracaoFinal = ValorCampo(Me.txtRemuneracao.Text)
        _linhaFicheiro._DescontoFinal = ValorCampo(Me.txtDesconto.Text)
        ' Marks the line as edited by hand.
        _linhaFicheiro._AlteracaoManual = True

        ' Only new lines take the rate; existing lines keep the one they were loaded with.
        If NovoRegisto Then
            _linhaFicheiro._TaxaBeneficiario = TaxaADM
        End If

        ' The save returns the line's key, which is written back so GravouDados receivers get the
        ' key of a newly inserted line.
        Dim _pkLinhaFicheiroADM As Integer = sADMService.GravaLinhaFicheiroADM(_pkFicheiroADM, _linhaFicheiro, True, UserHelper.LogUtilizadorIP)
        _linhaFicheiro._PKLinhaFicheiroADM = _pkLinhaFicheiroADM

        ' The form is closed and disposed before the event is raised, so handlers must rely on the
        ' event arguments, not on this form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDados(NovoRegisto, _linhaFicheiro)
    End Sub

    ''' <summary>
    ''' Puts the form into read-only mode by disabling the identification fields, combos, amount
    ''' group boxes and the save button. It must be called after PopulateForm, which re-enables the
    ''' process box for new lines.
    ''' </summary>
    Public Sub BloquearDados()
        Me.txtProcesso.Enabled = False
        Me.txtNome.Enabled = False
        Me.txtNCGA.Enabled = False
        Me.txtNIF.Enabled = False
        Me.txtNISS.Enabled = False
        Me.txtNUB.Enabled = False
        Me.txtAnoReporte.Enabled = False
        Me.txtMesReporte.Enabled = False
        Me.cmbTipoMovimento.Enabled = False
        Me.cmbTransferencia.Enabled = False
        Me.GBFF111.Enabled = False
        Me.GBFF123.Enabled = False
        Me.GBFF242.Enabled = False
        Me.gbFinal.Enabled = False

        Me.BtGravar.Enabled = False
    End Sub


    ''' <summary>
    ''' Users of the program type get a full-permission configuration and the save button keeps its
    ''' visibility. Other users get the profile whose parent menu and submenu match Grupo and
    ''' NomeDescritivo, and the save button is shown only with edit or create permission.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then
            confp = New InovarServices.DALDTOs.configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)

            Me.BtGravar.Visible = (confp.PEditar OrElse confp.PCriar)
        End If
    End Sub
    Private Sub JADM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' hook up control that will trigger the dirty state
        Me.dirtyWarning.SetWarningControl(Me.BtGravar)
        ' put in array all the controls that will fire that handler
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub
End Class
