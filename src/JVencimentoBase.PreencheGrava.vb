' Drives a base-salary edit window. PopulateForm copies a salary record (DTOVencRP) into text
' boxes and checkboxes, installs numeric validators and applies read-only or hidden states that
' depend on year and configuration checks. CmdGravar_Click validates the inputs, writes them back
' into the same record and reports totals to listeners through three events. Retroactive month
' rows live in DTOVencRP.Tabela_Retroactivos; clicking a row opens a modal child editor whose
' AlterouDados event is routed back here, and ActualizaRegistosRetroactivos refreshes the grid and
' its two summed totals. BloqueiaDados sets JanelaBloqueada, which is handed to child editors, and
' hides the save button.
Partial Class JVencimentoBase
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Rebuilds the retroactive grid first and then shows two sums over Tabela_Retroactivos: the
    ''' monthly retroactive totals and the IRS differences. An empty table gives 0 for both.
    ''' CmdGravar_Click later checks txtTotalDiferenca against the same IRS sum, so the text box
    ''' must be refreshed here whenever the rows change.
    ''' </summary>
    Private Sub ActualizaRegistosRetroactivos()

        PreencheGridRetroactivos()

        txtRetroactivos.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Tabela_Retroactivos.Sum(Function(x) x.Total_RetroactivoMes))

        txtTotalDiferenca.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Tabela_Retroactivos.Sum(Function(x) x.IRS_Diferenca))

    End Sub

    ''' <summary>
    ''' Stores the two DTOs, installs validators and loads DTOVencRP into the controls. Inicio stays
    ''' True for the whole fill and returns to False only at the end, and the wait cursor is shown
    ''' meanwhile. The read-only and hidden-field rules at the bottom run even when DTOVencRP is
    ''' Nothing.
    ''' </summary>
    Public Sub PopulateForm(ByVal DtoDFunc As InovarServices.DALDTOs.DTOVencimentosDadosFunc, ByVal DTVenc As InovarServices.DALDTOs.DTOVencimento)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _DtoDFunc = DtoDFunc

        _DTVenc = DTVenc

        Inicio = True
        _TemAlteracoes = False
        Me.txtNumDiasTrabalho.Validator = Utils.PositiveInteger()

        Me.txtVencimento.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtRendimentosOutrasEscolas.Validator = Utils.PositiveAndNegativeDecimal_V2()

        Me.txtAlteracoesObrigFacult.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtAlteracoesObrigFacultR.Validator = Utils.PositiveAndNegativeDecimal_V2()

        Me.txtValorTotal.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtValorProcessar.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtValorTotalAlteracoes.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtValorProcessarAlteracoes.Validator = Utils.PositiveAndNegativeDecimal_V2()

        Me.txtNumeroMeses.Validator = Utils.PositiveInteger()
        Me.txtValorMes.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTotalMeses.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumeroDias.Validator = Utils.PositiveInteger()
        Me.txtValorDias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtTotalDias.Validator = Utils.PositiveAndNegativeDecimal_V2()


        txtNMesesAltPosRemunAA.Validator = Utils.PositiveInteger()
        txtValorMesAltPosRemunAA.Validator = Utils.PositiveAndNegativeDecimal_V2()

        ' Must run before the IRS label step below, which reads both this flag and the _DictTipos
        ' dictionary that CheckTipoTaxaIRS may load.
        _AplicaConfigTipoTaxaIRS = CheckTipoTaxaIRS()

        ' For non-teaching staff the third absence column is relabelled to hours.
        If Not PDocente Then DGFaltasDescontar.Columns.Item(2).HeaderText = "Horas"

        If Not DTOVencRP Is Nothing Then
            Me.txtNumDiasTrabalho.Text = DTOVencRP.NumeroDias_Trabalho
            Me.txtVencimento.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Vencimento_Base)
            Me.txtRendimentosOutrasEscolas.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Rendimentos_OutraEscola)

            ' Obligatory and optional changes share one text box per period (current year,
            ' previous years). Each box starts at 0 and is overwritten below by whichever stored
            ' amount is non-zero.
            Me.txtAlteracoesObrigFacult.Text = "0"
            Me.txtAlteracoesObrigFacultR.Text = "0"

            msktxtDataEfeitoAltRemunAA.Text = DTOVencRP._DataEfeitoAltPosRemunAA

            If DTOVencRP.Alteracoes_Obrigatorias <> 0 Then
                chkObrigatorias.Checked = True

                Me.txtAlteracoesObrigFacult.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Alteracoes_Obrigatorias)
            End If

            ' If both the obligatory and the optional amounts are non-zero, both boxes get checked
            ' and the optional amount is shown because it is written second. Saving does the
            ' reverse when both boxes are ticked.
            If DTOVencRP.Alteracoes_Facultativas <> 0 Then
                chkFacultativas.Checked = True

                Me.txtAlteracoesObrigFacult.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Alteracoes_Facultativas)
            End If

            If DTOVencRP.AlteracoesObrigatorias_AnosAnteriores <> 0 Then
                chkObrigatoriasR.Checked = True

                Me.txtAlteracoesObrigFacultR.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.AlteracoesObrigatorias_AnosAnteriores)
            End If

            If DTOVencRP.AlteracoesFacultativas_AnosAnteriores <> 0 Then
                chkFacultativasR.Checked = True

                Me.txtAlteracoesObrigFacultR.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.AlteracoesFacultativas_AnosAnteriores)
            End If

            PreencheGridFaltas()
            Me.txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Total_TipoFaltas)
            Me.txtValorProcessar.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Valor_Processar)

            txtValorTotalAlteracoes.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Total_TipoFaltasAlteracoes)
            txtValorProcessarAlteracoes.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Valor_ProcessarAlteracoes)

            ActualizaRegistosRetroactivos()

            Me.msktxtDataEfeitoMes.Text = DTOVencRP.DataEfeito_MesR
            Me.txtNumeroMeses.Text = DTOVencRP.Numero_MesesR
            Me.txtValorMes.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Valor_MesR)
            Me.txtTotalMeses.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Total_MesR)

            Me.msktxtDataEfeitoDia.Text = DTOVencRP.DataEfeito_DiasR
            Me.txtNumeroDias.Text = DTOVencRP.Numero_DiasR
            Me.txtValorDias.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Valor_DiaR)
            Me.txtTotalDias.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Total_DiasR)

            Me.txtTotalRetroactivosAnosEconomicoaAnteriores.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP.Total_AnosAnteriores)

            txtNMesesAltPosRemunAA.Text = DTOVencRP._NumMesesAltPosRemuAA
            txtValorMesAltPosRemunAA.Text = Utils.FormatarTexto2CasaDecimais(DTOVencRP._ValorMesAltPosRemunAA)

            ' From 2019 on, the optional-change checkboxes stay visible only when an optional
            ' amount is already stored.
            If AnoVenc >= 2019 Then
                If _DTOVencRP.Alteracoes_Facultativas = 0 Then
                    chkFacultativas.Visible = False
                End If

                If _DTOVencRP.AlteracoesFacultativas_AnosAnteriores = 0 Then
                    chkFacultativasR.Visible = False
                End If
            End If


            ' The label names the IRS rate type only when the configuration check passed, the type
            ' is positive and the dictionary contains it; otherwise the label keeps its existing
            ' text.
            If _AplicaConfigTipoTaxaIRS AndAlso _DTOVencRP._TipoTaxaAplicadaIRSRetroativos > 0 AndAlso _DictTipos.ContainsKey(_DTOVencRP._TipoTaxaAplicadaIRSRetroativos) Then lblIRS.Text = "IRS (" & _DictTipos(_DTOVencRP._TipoTaxaAplicadaIRSRetroativos) & ")"

        End If

        ' With the reduction rate applied, the base salary cannot be edited in this window.
        If aplicouTaxaReducao Then
            Me.txtVencimento.Enabled = False
        End If

        ' Applied after the fields are loaded, so these states hold whatever values were stored.
        ' Here the previous-years position-change fields become read-only.
        If CheckNovaJanelaRetroAltPosRemun() Then
            msktxtDataEfeitoAltRemunAA.ReadOnly = True
            txtNMesesAltPosRemunAA.ReadOnly = True
            txtValorMesAltPosRemunAA.ReadOnly = True

            txtAlteracoesObrigFacultR.ReadOnly = True
        End If

        ' The month-based previous-years fields become read-only, and the day-based fields plus
        ' the previous-years total are hidden. Hidden text boxes are still read back on save.
        If CheckNovaJanelaRetroVencBaseAA() Then
            msktxtDataEfeitoMes.ReadOnly = True
            txtNumeroMeses.ReadOnly = True
            txtValorMes.ReadOnly = True
            txtTotalMeses.ReadOnly = True

            lblDataEfeitoDiasAA.Visible = False
            msktxtDataEfeitoDia.Visible = False
            lblDiasAA.Visible = False
            txtNumeroDias.Visible = False
            lblValorDiaAA.Visible = False
            txtValorDias.Visible = False
            lblTotalDiasAA.Visible = False
            txtTotalDias.Visible = False

            lblTotalAA.Visible = False
            txtTotalRetroactivosAnosEconomicoaAnteriores.Visible = False
        End If

        Inicio = False
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the modal editor for a retroactive month when the open-button column of a data row is
    ''' clicked. Header clicks have RowIndex -1 and are ignored. The row's Tag must hold its
    ''' DTOVencBaseRetroactivo, or the DirectCast fails.
    ''' </summary>
    Private Sub DGRetroactivosCorrenteAno_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGRetroactivosCorrenteAno.CellClick

        If Not e.RowIndex = -1 Then
            If Not DGRetroactivosCorrenteAno.CurrentRow Is Nothing Then
                If e.ColumnIndex = dgbtAbrir.Index Then
                    Dim DTOVBR = DirectCast(DGRetroactivosCorrenteAno.CurrentRow.Tag, InovarServices.DALDTOs.DTOVencBaseRetroactivo)

                    ' Passes the salary currently typed, even if it is unsaved; a non-numeric
                    ' value becomes 0.
                    Dim Vencimento As Double = 0
                    If Microsoft.VisualBasic.IsNumeric(txtVencimento.Text) Then
                        Vencimento = CDbl(txtVencimento.Text)
                    End If

                    Dim JDadosRetroactivosVencimentosBase As New JRetroactivosVencimentosBase With {.DTOVencRetro = DTOVBR, .PKPessoal = PKPessoal,
                                                                   .PDocente = PDocente, .PHorarioCompleto = PHorarioCompleto, .PNumHoras = PHorario, .PIndice = PIndice, .PVencimento = Vencimento,
                                                                    .PVencimentoBase = PVencimentoBase, .AnoVenc = AnoVenc}

                    ' Subscribed before ShowDialog so that changes saved in the child reach
                    ' ActualizaRegistoRetroactivo while this window waits.
                    AddHandler JDadosRetroactivosVencimentosBase.AlterouDados, AddressOf ActualizaRegistoRetroactivo


                    ' JanelaBloqueada carries the lock set by BloqueiaDados into the child editor.
                    JDadosRetroactivosVencimentosBase.PopulateForm(DTOVencRP, Me._mesVenc, DTOVBR.Mes_Retroactivo, JanelaBloqueada, _DescontaSS, _DTVenc)
                    JDadosRetroactivosVencimentosBase.ShowDialog()


                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Decides whether the IRS rate-type configuration applies. It is false for years before 2024
    ''' and true for every year after 2024; in 2024 it is true only for the listed mesVenc values.
    ''' For example, AnoVenc 2024 with mesVenc 11 falls through Case Else to the final Return False,
    ''' while 2023 returns False without loading _DictTipos.
    ''' </summary>
    Private Function CheckTipoTaxaIRS() As Boolean
        If Me.AnoVenc >= 2024 Then
            ' Loaded for any year from 2024 on, including 2024 months that end up returning False.
            _DictTipos = New InovarServices.Pessoal.ConfiguracoesService().GetConfigTiposTaxasParaIRSRetroativos()

            If Me.AnoVenc = 2024 Then
                Select mesVenc
                    Case 12, 212, 312, 412, 512

                        Return True
                    Case Else


                End Select
            Else
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Puts the window in read-only mode. It sets JanelaBloqueada for later child editors, disables
    ''' or locks the input fields and hides CmdGravar so nothing can be saved from here.
    ''' </summary>
    Public Sub BloqueiaDados()
        JanelaBloqueada = True

        Me.txtNumDiasTrabalho.Enabled = False
        Me.txtVencimento.Enabled = False
        Me.txtRendimentosOutrasEscolas.Enabled = False

        Me.chkFacultativas.Enabled = False
        Me.chkObrigatorias.Enabled = False
        Me.txtAlteracoesObrigFacult.Enabled = False

        Me.chkFacultativasR.Enabled = False
        Me.chkObrigatoriasR.Enabled = False


        Me.msktxtDataEfeitoDia.Enabled = False
        Me.txtNumeroDias.Enabled = False
        Me.txtValorDias.Enabled = False
        Me.txtTotalDias.Enabled = False

        Me.msktxtDataEfeitoMes.Enabled = False

        Me.msktxtDataEfeitoAltRemunAA.ReadOnly = True
        Me.chkObrigatoriasR.Enabled = False
        Me.chkFacultativasR.Enabled = False
        Me.txtValorMesAltPosRemunAA.ReadOnly = True
        Me.txtAlteracoesObrigFacultR.ReadOnly = True

        Me.CmdGravar.Visible = False

    End Sub


    ''' <summary>
    ''' Saves in three stages. First it recomputes totals if the base salary or the obligatory
    ''' changes moved. Then it validates the change types, the effect dates and the IRS total. Last
    ''' it copies the controls into DTOVencRP and raises the result events. A failed check shows a
    ''' message, focuses the field and leaves before any DTOVencRP field is assigned here.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim Total As Double = 0
        Dim RetroAA_2025 As Boolean = False
        Dim ValorRetroAA As Double = 0
        Dim TotalAlteracoesObrigFacult As Double = 0
        Dim TotalAlteracoesObrigFacultR As Double = 0
        Dim ValorProcessarAlteracoes As Double = 0
        Dim _DecValorBaseIRS As Double = 0

        Dim StrDataEfeitoMesR As String = ""
        Dim StrDataEfeitoDiasR As String = ""
        Dim StrDataEfeitoAltRemunAA As String = ""

        ' Unparseable inputs count as 0 in these locals.
        If Microsoft.VisualBasic.IsNumeric(txtVencimento.Text) Then
            _DecValorBaseIRS = CDbl(txtVencimento.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtAlteracoesObrigFacult.Text) Then
            TotalAlteracoesObrigFacult = CDbl(txtAlteracoesObrigFacult.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtAlteracoesObrigFacultR.Text) Then
            TotalAlteracoesObrigFacultR = CDbl(txtAlteracoesObrigFacultR.Text)
        End If

        ' Compares the inputs against the stored values. When either differs, absence deductions
        ' are recalculated for the base (True) and for the changes (False), and then the totals
        ' are rebuilt. This must happen before txtValorProcessarAlteracoes is read below.
        If (_DecValorBaseIRS <> DTOVencRP.Vencimento_Base OrElse TotalAlteracoesObrigFacult <> DTOVencRP.Alteracoes_Obrigatorias) Then
            CalculaValoresFaltasDescontar(_DecValorBaseIRS, True)
            CalculaValoresFaltasDescontar(TotalAlteracoesObrigFacult, False)

            DaValorTotais_e_Valorprocessar()
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorProcessarAlteracoes.Text) Then
            ValorProcessarAlteracoes = CDbl(txtValorProcessarAlteracoes.Text)
        End If


        ' A change amount or a processed change value needs a type; with neither checkbox ticked
        ' the save stops.
        If (TotalAlteracoesObrigFacult <> 0 Or ValorProcessarAlteracoes <> 0) And (chkFacultativas.Checked = False And chkObrigatorias.Checked = False) Then
            Utils.MostraMessageBox("Validação de Dados", "Não indicou o Tipo de Alteração de Vencimento.")
            Me.txtAlteracoesObrigFacult.Focus()
            Exit Sub
        End If

        If TotalAlteracoesObrigFacultR <> 0 And (chkFacultativasR.Checked = False And chkObrigatoriasR.Checked = False) Then
            Utils.MostraMessageBox("Validação de Dados", "Não indicou o Tipo de Alteração de Vencimento (Anos Anteriores).")
            Me.txtAlteracoesObrigFacultR.Focus()
            Exit Sub
        End If
        ' Effect dates are kept only when the text parses as a date; otherwise they are saved as
        ' empty strings.
        If InovarMais.Core.Extensions.Dates.IsDate(msktxtDataEfeitoMes.Text) Then StrDataEfeitoMesR = msktxtDataEfeitoMes.Text

        If InovarMais.Core.Extensions.Dates.IsDate(msktxtDataEfeitoDia.Text) Then StrDataEfeitoDiasR = msktxtDataEfeitoDia.Text

        If InovarMais.Core.Extensions.Dates.IsDate(msktxtDataEfeitoAltRemunAA.Text) Then StrDataEfeitoAltRemunAA = msktxtDataEfeitoAltRemunAA.Text

        ' Effect dates for previous-year retroactives must fall before 1 January of AnoVenc. With
        ' AnoVenc 2025, 31-12-2024 passes, while 01-01-2025 is rejected because Compare returns 0.
        If StrDataEfeitoMesR <> "" Then
            Dim dt = Utils.CDateMinha(StrDataEfeitoMesR)

            Dim DInicioAno = Utils.CDateMinha(String.Concat("01-01-", CStr(AnoVenc)))

            If Date.Compare(dt, DInicioAno) >= 0 Then
                Utils.MostraMessageBox("Validação de Dados", "Data de Efeito inválida.")
                msktxtDataEfeitoMes.Focus()
                Exit Sub
            End If
        End If

        If StrDataEfeitoDiasR <> "" Then
            Dim dt = Utils.CDateMinha(StrDataEfeitoDiasR)

            Dim DInicioAno = Utils.CDateMinha(String.Concat("01-01-", CStr(AnoVenc)))

            If Date.Compare(dt, DInicioAno) >= 0 Then
                Utils.MostraMessageBox("Validação de Dados", "Data de Efeito inválida.")
                msktxtDataEfeitoDia.Focus()
                Exit Sub
            End If
        End If

        ' A previous-years change amount requires a valid effect date.
        If TotalAlteracoesObrigFacultR <> 0 AndAlso StrDataEfeitoAltRemunAA = "" Then
            Utils.MostraMessageBox("Validação de Dados", "Data de Efeito inválida (Alteração de Vencimento - Anos Anteriores).")
            msktxtDataEfeitoAltRemunAA.Focus()
            Exit Sub
        End If

        If StrDataEfeitoAltRemunAA <> "" Then
            Dim dt = Utils.CDateMinha(StrDataEfeitoAltRemunAA)

            Dim DInicioAno = Utils.CDateMinha(String.Concat("01-01-", CStr(AnoVenc)))

            If Date.Compare(dt, DInicioAno) >= 0 Then
                Utils.MostraMessageBox("Validação de Dados", "Data de Efeito inválida.")
                msktxtDataEfeitoAltRemunAA.Focus()
                Exit Sub
            End If
        End If

        ' The IRS total text must match the sum of the monthly IRS differences, both passed
        ' through Arredonda with 2 places. A total that disagrees with the rows therefore blocks
        ' the save.
        Dim _TotalDiferencaIRS As Double = 0
        If Microsoft.VisualBasic.IsNumeric(txtTotalDiferenca.Text) Then
            _TotalDiferencaIRS = CDbl(txtTotalDiferenca.Text)
        End If

        Dim _TotalDiferencaPorMesIRS = DTOVencRP.Tabela_Retroactivos.Sum(Function(x) x.IRS_Diferenca)

        If InovarServices.GLOBAL_.UtilService.Arredonda(_TotalDiferencaIRS, 2) <> InovarServices.GLOBAL_.UtilService.Arredonda(_TotalDiferencaPorMesIRS, 2) Then
            MyMsg.W("O total de retroativos de IRS não corresponde ao somatório dos respetivos meses")
            Exit Sub
        End If

        ' From here on, each numeric field replaces the record value only when its text parses; a
        ' non-numeric entry leaves the stored value as it was.
        If Microsoft.VisualBasic.IsNumeric(txtNumDiasTrabalho.Text) Then
            DTOVencRP.NumeroDias_Trabalho = txtNumDiasTrabalho.Text
        End If

        If Microsoft.VisualBasic.IsNumeric(txtVencimento.Text) Then
            DTOVencRP.Vencimento_Base = CDbl(txtVencimento.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtRendimentosOutrasEscolas.Text) Then
            DTOVencRP.Rendimentos_OutraEscola = txtRendimentosOutrasEscolas.Text
        End If

        ' All four change amounts are reset so that unchecked types end up as 0. If both boxes of
        ' a pair are ticked, the obligatory one wins because it is assigned last.
        DTOVencRP.Alteracoes_Facultativas = 0
        DTOVencRP.Alteracoes_Obrigatorias = 0

        DTOVencRP.AlteracoesFacultativas_AnosAnteriores = 0
        DTOVencRP.AlteracoesObrigatorias_AnosAnteriores = 0

        If chkFacultativas.Checked Then
            DTOVencRP.Alteracoes_Facultativas = TotalAlteracoesObrigFacult
            DTOVencRP.Alteracoes_Obrigatorias = 0
        End If

        If chkObrigatorias.Checked Then
            DTOVencRP.Alteracoes_Facultativas = 0
            DTOVencRP.Alteracoes_Obrigatorias = TotalAlteracoesObrigFacult
        End If

        If chkFacultativasR.Checked Then
            DTOVencRP.AlteracoesFacultativas_AnosAnteriores = TotalAlteracoesObrigFacultR
            DTOVencRP.AlteracoesObrigatorias_AnosAnteriores = 0
        End If

        If chkObrigatoriasR.Checked Then
            DTOVencRP.AlteracoesFacultativas_AnosAnteriores = 0
            DTOVencRP.AlteracoesObrigatorias_AnosAnteriores = TotalAlteracoesObrigFacultR
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorTotal.Text) Then
            DTOVencRP.Total_TipoFaltas = CDbl(txtValorTotal.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorProcessar.Text) Then
            DTOVencRP.Valor_Processar = CDbl(txtValorProcessar.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorTotalAlteracoes.Text) Then
            DTOVencRP.Total_TipoFaltasAlteracoes = CDbl(txtValorTotalAlteracoes.Text)
        End If

        ' Unlike the neighbouring fields, this value is always written, so a non-numeric entry
        ' stores 0.
        DTOVencRP.Valor_ProcessarAlteracoes = ValorProcessarAlteracoes

        If Microsoft.VisualBasic.IsNumeric(txtRetroactivos.Text) Then
            DTOVencRP.Total_Retroactivos = txtRetroactivos.Text
        End If

        If Microsoft.VisualBasic.IsNumeric(txtTotalDiferenca.Text) Then
            DTOVencRP.Total_DiferencaIRS = txtTotalDiferenca.Text
        End If

        ' Always written, so an invalid or empty date clears the stored one.
        DTOVencRP.DataEfeito_MesR = StrDataEfeitoMesR

        If Microsoft.VisualBasic.IsNumeric(txtNumeroMeses.Text) Then
            DTOVencRP.Numero_MesesR = txtNumeroMeses.Text
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorMes.Text) Then
            DTOVencRP.Valor_MesR = CDbl(txtValorMes.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtTotalMeses.Text) Then
            DTOVencRP.Total_MesR = CDbl(txtTotalMeses.Text)
        End If

        DTOVencRP.DataEfeito_DiasR = StrDataEfeitoDiasR

        If Microsoft.VisualBasic.IsNumeric(txtNumeroDias.Text) Then
            DTOVencRP.Numero_DiasR = txtNumeroDias.Text
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorDias.Text) Then
            DTOVencRP.Valor_DiaR = CDbl(txtValorDias.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtTotalDias.Text) Then
            DTOVencRP.Total_DiasR = CDbl(txtTotalDias.Text)
        End If


        If Microsoft.VisualBasic.IsNumeric(txtTotalRetroactivosAnosEconomicoaAnteriores.Text) Then
            DTOVencRP.Total_AnosAnteriores = CDbl(txtTotalRetroactivosAnosEconomicoaAnteriores.Text)
        End If


        DTOVencRP._DataEfeitoAltPosRemunAA = StrDataEfeitoAltRemunAA

        If Microsoft.VisualBasic.IsNumeric(txtNMesesAltPosRemunAA.Text) Then
            DTOVencRP._NumMesesAltPosRemuAA = CInt(txtNMesesAltPosRemunAA.Text)
        End If

        If Microsoft.VisualBasic.IsNumeric(txtValorMesAltPosRemunAA.Text) Then
            DTOVencRP._ValorMesAltPosRemunAA = CDbl(txtValorMesAltPosRemunAA.Text)
        End If


        ' Total is the processed value plus the current-year retroactives, rounded to 2 places.
        Total = InovarServices.GLOBAL_.UtilService.Arredonda(DTOVencRP.Valor_Processar + DTOVencRP.Total_Retroactivos, 2)

        ValorRetroAA = InovarServices.GLOBAL_.UtilService.Arredonda(DTOVencRP.Total_AnosAnteriores, 2)

        ' From 2025 on, any non-zero previous-years total, negative included, sets the flag;
        ' earlier years need a positive total.
        If AnoVenc >= 2025 Then
            RetroAA_2025 = ValorRetroAA <> 0
        Else
            RetroAA_2025 = ValorRetroAA > 0
        End If

        ' VAP sums the position-change amounts of the retroactive rows. It is taken out of Total
        ' and added to the obligatory figures in AlterouDadosObrigacoes. Example: Valor_Processar
        ' 1000, Total_Retroactivos 150 and VAP 50 give Total 1100, while the obligatory change and
        ' the processed change values each grow by 50.
        Dim VAP As Double = 0

        For Each item In DTOVencRP.Tabela_Retroactivos.Where(Function(x) x._ValorAltPosicRemuneratoria <> 0)
            VAP += item._ValorAltPosicRemuneratoria
        Next

        If VAP <> 0 Then
            Total = InovarServices.GLOBAL_.UtilService.Arredonda(Total - VAP, 2)
        End If

        _TemAlteracoes = False

        ' The events below are raised after Close and Dispose, so their arguments come only from
        ' locals and DTOVencRP, never from controls.
        Me.Close()
        Me.Dispose()

        ' The last two arguments are always 0 from this window.
        RaiseEvent AlterouDados(Total, RetroAA_2025, ValorRetroAA, 0, 0)
        RaiseEvent AlterouDadosObrigacoes(DTOVencRP.Alteracoes_Obrigatorias + VAP, DTOVencRP.Alteracoes_Facultativas, DTOVencRP.Valor_ProcessarAlteracoes + VAP)
        RaiseEvent AlterouDadosObrigacoesR(DTOVencRP.AlteracoesObrigatorias_AnosAnteriores, DTOVencRP.AlteracoesFacultativas_AnosAnteriores)


    End Sub

End Class
