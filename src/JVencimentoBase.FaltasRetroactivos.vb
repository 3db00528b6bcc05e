' Event handlers of the salary form's partial class that pass edits to recalculation methods and
' open dialogs. Double-clicking an absence row opens an absence dialog. That dialog is seeded from
' the row's Tag DTO and from the form's numeric fields, and justified absences from 2020 on get a
' separate dialog. Clicks on retroactive fields open a shared retroactive dialog, whose
' AlterouDados event writes the returned total back to the form, while Enter in those fields
' recalculates in place. Paired checkboxes are kept mutually exclusive while Inicio is False, and
' closing is refused while _TemAlteracoes is set.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarMais.Core.Extensions

Partial Public Class JVencimentoBase
    Inherits InovarMais.Core.Web.FormBase

#Region "Controlos"

#End Region

#Region "Variáveis"

    'Variável para bloquear a janela e para em modo de consulta
    'Se = TRUE, não Permite Actualizar

    'Variável local para controlo da Instanciação

#End Region

#Region "FALTAS"
    ''' <summary>
    ''' Does nothing when no row is current. The row's Tag must hold a DTOVencBaseTipoFalta, since
    ''' CType throws on any other type.
    ''' </summary>
    Private Sub DGFaltasDescontar_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGFaltasDescontar.CellDoubleClick
        If Not Me.DGFaltasDescontar.CurrentRow Is Nothing Then
            Dim PPercentagemMes As Double = 0.0#
            Dim PValorAlteracoesFaltas As Double = 0.0#

            ' Empty or non-numeric text leaves the value at 0 instead of reaching CDbl; for
            ' example, txtVencimento holding "abc" gives PPercentagemMes 0.
            If IsNumeric(Me.txtVencimento.Text) Then
                PPercentagemMes = CDbl(Me.txtVencimento.Text)
            End If
            If IsNumeric(Me.txtAlteracoesObrigFacult.Text) Then
                PValorAlteracoesFaltas = CDbl(Me.txtAlteracoesObrigFacult.Text)
            End If

            Dim dto As DTOVencBaseTipoFalta
            dto = CType(Me.DGFaltasDescontar.CurrentRow.Tag, DTOVencBaseTipoFalta)

            'CHECK 2020 - FALTAS JUSTIFICADAS
            'Janela de Faltas Justificadas
            If AnoVenc >= 2020 AndAlso dto.Tipo_Falta = DTOFaltas.KTipoFalta.Justificadas Then
                ' From 2020 on, justified absences go to the JVencBaseTipoFalta_FJ dialog, and the
                ' Return skips the generic dialog; for AnoVenc 2019 the same row falls through to
                ' the code below.
                AbreJanelaFaltasJustificadas(dto)
                Return
            End If
            'FIM CHECK 2020 - FALTAS JUSTIFICADAS


            Dim FormTipoAbono As New JVencBaseTipoFalta()
            ' Seeds the dialog with the row's day and period counts and totals, and below with
            ' this form's salary, alteration value, working days, schedule values and salary year
            ' and month.
            FormTipoAbono.NumDias = dto.Numero_Dias
            FormTipoAbono.NumTempos = dto.Numero_Tempos
            FormTipoAbono.ValorTipoFalta = dto.Valor_Total
            FormTipoAbono.ValorTipoFaltaAlteracoes = dto.Valor_TotalAlteracoes
            FormTipoAbono.TipoFalta = dto.Tipo_Falta
            FormTipoAbono.NomeTipoFalta = dto.Nome_TipoFalta

            FormTipoAbono.PDocente = PDocente
            FormTipoAbono.PVencBase = PPercentagemMes
            ' Working days default to 0 when txtNumDiasTrabalho is not numeric.
            If IsNumeric(txtNumDiasTrabalho.Text) Then
                FormTipoAbono.DiasVBase = CDbl(txtNumDiasTrabalho.Text)
            Else
                FormTipoAbono.DiasVBase = 0
            End If

            FormTipoAbono.PVAlteracoes = PValorAlteracoesFaltas
            FormTipoAbono.PHorarioCompleto = PHorarioCompleto

            FormTipoAbono._AnoVenc = AnoVenc
            FormTipoAbono._MesVenc = mesVenc

            ' Only the list matching the row's type is passed; a type outside these three cases
            ' leaves DTOFaltas unassigned here.
            Select Case dto.Tipo_Falta
                Case DTOFaltas.KTipoFalta.Justificadas
                    FormTipoAbono.DTOFaltas = dto.ListaFaltas_Justificadas
                Case DTOFaltas.KTipoFalta.Greves
                    FormTipoAbono.DTOFaltas = dto.ListaFaltas_Greve
                Case DTOFaltas.KTipoFalta.Injustificadas
                    FormTipoAbono.DTOFaltas = dto.ListaFaltas_Injustificadas
            End Select


            ' Locking is applied before PopulateForm, so a window in read-only mode opens the
            ' dialog already locked.
            If JanelaBloqueada = True Then
                FormTipoAbono.BloqueiaDados()
            End If

            ' The CGA option is on only for unjustified absences when _DescontaSS is False; in a
            ' multi-currency school it also needs VerificaPessoaTemDescontoCGA(PKPessoal) to
            ' return True. For example, _DescontaSS False, Injustificadas and EscolaMultiMoeda
            ' False give True without calling the service.
            Dim _AtivarDescontoCGAFaltasInjustificadas As Boolean = Not _DescontaSS AndAlso dto.Tipo_Falta = DTOFaltas.KTipoFalta.Injustificadas
            If _AtivarDescontoCGAFaltasInjustificadas AndAlso UserHelper.EscolaMultiMoeda Then
                'Verifica se a pessoa tem desconto CGA
                _AtivarDescontoCGAFaltasInjustificadas = New InovarServices.Pessoal.PessoalService().VerificaPessoaTemDescontoCGA(PKPessoal)
            End If

            ' Subscribing before ShowDialog lets the dialog's AlterouDados event reach
            ' ActualizaRegistoTipoFaltas.
            AddHandler FormTipoAbono.AlterouDados, AddressOf ActualizaRegistoTipoFaltas
            FormTipoAbono.PopulateForm(_AtivarDescontoCGAFaltasInjustificadas)
            FormTipoAbono.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Justified-absence variant: the row's counts and totals are not set as properties; instead
    ''' the whole dto goes to PopulateForm, and only the justified-absence list is assigned.
    ''' </summary>
    Private Sub AbreJanelaFaltasJustificadas(ByVal dto As DTOVencBaseTipoFalta)
        Dim PPercentagemMes As Double = 0.0#
        Dim PValorAlteracoesFaltas As Double = 0.0#

        If IsNumeric(Me.txtVencimento.Text) Then
            PPercentagemMes = CDbl(Me.txtVencimento.Text)
        End If
        If IsNumeric(Me.txtAlteracoesObrigFacult.Text) Then
            PValorAlteracoesFaltas = CDbl(Me.txtAlteracoesObrigFacult.Text)
        End If

        Dim FormTipoAbono As New JVencBaseTipoFalta_FJ()
        FormTipoAbono.TipoFalta = dto.Tipo_Falta
        FormTipoAbono.NomeTipoFalta = dto.Nome_TipoFalta

        FormTipoAbono.PDocente = PDocente
        FormTipoAbono.PVencBase = PPercentagemMes
        If IsNumeric(txtNumDiasTrabalho.Text) Then
            FormTipoAbono.DiasVBase = CDbl(txtNumDiasTrabalho.Text)
        Else
            FormTipoAbono.DiasVBase = 0
        End If

        FormTipoAbono.PVAlteracoes = PValorAlteracoesFaltas
        FormTipoAbono.PHorarioCompleto = PHorarioCompleto

        FormTipoAbono._AnoVenc = AnoVenc
        FormTipoAbono._MesVenc = mesVenc

        FormTipoAbono.DTOFaltas = dto.ListaFaltas_Justificadas

        If JanelaBloqueada = True Then
            FormTipoAbono.BloqueiaDados()
        End If

        ' The double-click handler calls this only for Justificadas rows, so from there this flag
        ' evaluates to False.
        Dim _AtivarDescontoCGAFaltasInjustificadas As Boolean = Not _DescontaSS AndAlso dto.Tipo_Falta = DTOFaltas.KTipoFalta.Injustificadas
        If _AtivarDescontoCGAFaltasInjustificadas AndAlso UserHelper.EscolaMultiMoeda Then
            'Verifica se a pessoa tem desconto CGA
            _AtivarDescontoCGAFaltasInjustificadas = New InovarServices.Pessoal.PessoalService().VerificaPessoaTemDescontoCGA(PKPessoal)
        End If

        ' Changes go to ActualizaRegistoTipoFaltas_FJ rather than the generic
        ' ActualizaRegistoTipoFaltas.
        AddHandler FormTipoAbono.AlterouDados, AddressOf ActualizaRegistoTipoFaltas_FJ
        FormTipoAbono.PopulateForm(dto, _AtivarDescontoCGAFaltasInjustificadas)
        FormTipoAbono.ShowDialog()
    End Sub
#End Region

#Region "RETROACTIVOS VENCIMENTO BASE ANO ANTERIOR"
    ''' <summary>
    ''' Clicks on the month, value, total and date fields open the retroactive window only when
    ''' CheckNovaJanelaRetroVencBaseAA returns True; otherwise a click does nothing, and the fields
    ''' are recalculated with Enter.
    ''' </summary>
    Private Sub txtNumeroMeses_Click(sender As Object, e As EventArgs) Handles txtNumeroMeses.Click
        If CheckNovaJanelaRetroVencBaseAA() Then
            AbreJanelaRetroVencBaseAA()
        End If
    End Sub


    Private Sub txtNumeroMeses_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroMeses.EnterKeyDown
        ' Month fields pass True to CalculaValoresRetroactivosAnoAnterior, while the day fields
        ' pass False.
        CalculaValoresRetroactivosAnoAnterior(True)
    End Sub

    Private Sub txtValorMes_Click(sender As Object, e As EventArgs) Handles txtValorMes.Click
        If CheckNovaJanelaRetroVencBaseAA() Then
            AbreJanelaRetroVencBaseAA()
        End If
    End Sub

    Private Sub txtValorMes_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorMes.EnterKeyDown
        CalculaValoresRetroactivosAnoAnterior(True)
    End Sub

    Private Sub txtNumeroDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroDias.EnterKeyDown
        CalculaValoresRetroactivosAnoAnterior(False)
    End Sub

    Private Sub txtValorDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorDias.EnterKeyDown
        CalculaValoresRetroactivosAnoAnterior(False)
    End Sub


    Private Sub txtTotalMeses_Click(sender As Object, e As EventArgs) Handles txtTotalMeses.Click
        If CheckNovaJanelaRetroVencBaseAA() Then
            AbreJanelaRetroVencBaseAA()
        End If
    End Sub

    ''' <summary>
    ''' Enter in either total field runs CalculaTotalRetroactivosAnoAnterior instead of the
    ''' per-field calculation.
    ''' </summary>
    Private Sub txtTotalMeses_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTotalMeses.EnterKeyDown
        CalculaTotalRetroactivosAnoAnterior()
    End Sub

    Private Sub txtTotalDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtTotalDias.EnterKeyDown
        CalculaTotalRetroactivosAnoAnterior()
    End Sub

#End Region

#Region "OBRIGATÓRIAS"
    ''' <summary>
    ''' Checking Facultativas unchecks Obrigatorias. The other handler then sees an unchecked box
    ''' and stops, so the pair cannot loop. Nothing changes while Inicio is True. This handler also
    ''' runs on chkFacultativasR changes, reading and writing only the unsuffixed pair.
    ''' </summary>
    Private Sub chkFacultativas_CheckedChanged(sender As Object, e As EventArgs) Handles chkFacultativas.CheckedChanged, chkFacultativasR.CheckedChanged
        If Inicio = False Then
            If Me.chkFacultativas.Checked = True Then

                Me.chkObrigatorias.Checked = False

            End If
        End If
    End Sub


    Private Sub chkObrigatorias_CheckedChanged(sender As Object, e As EventArgs) Handles chkObrigatorias.CheckedChanged, chkObrigatoriasR.CheckedChanged
        If Inicio = False Then
            If Me.chkObrigatorias.Checked = True Then
                Me.chkFacultativas.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same exclusion for the R pair of checkboxes.
    ''' </summary>
    Private Sub chkFacultativasR_CheckedChanged(sender As Object, e As EventArgs) Handles chkFacultativasR.CheckedChanged
        If Inicio = False Then
            If Me.chkFacultativasR.Checked = True Then

                Me.chkObrigatoriasR.Checked = False

            End If
        End If
    End Sub

    Private Sub chkObrigatoriasR_CheckedChanged(sender As Object, e As EventArgs) Handles chkObrigatoriasR.CheckedChanged
        If Inicio = False Then
            If Me.chkObrigatoriasR.Checked = True Then
                Me.chkFacultativasR.Checked = False
            End If
        End If
    End Sub

#End Region

#Region "VENCIMENTO"
    ''' <summary>
    ''' Non-numeric text recalculates with 0. This field passes True to
    ''' CalculaValoresFaltasDescontar, while the alterations field passes False.
    ''' </summary>
    Private Sub txtVencimento_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtVencimento.EnterKeyDown
        Dim PPercentagemMes As Double = 0.0#
        If IsNumeric(Me.txtVencimento.Text) Then
            PPercentagemMes = CDbl(Me.txtVencimento.Text)
        End If
        CalculaValoresFaltasDescontar(PPercentagemMes, True)
    End Sub

    Private Sub txtAlteracoesObrigFacult_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtAlteracoesObrigFacult.EnterKeyDown
        Dim PValorAlteracoes As Double = 0.0#
        If IsNumeric(Me.txtAlteracoesObrigFacult.Text) Then
            PValorAlteracoes = CDbl(Me.txtAlteracoesObrigFacult.Text)
        End If
        CalculaValoresFaltasDescontar(PValorAlteracoes, False)
    End Sub

    ''' <summary>
    ''' CInt rounds halves to even, so 22.5 becomes 22 and 23.5 becomes 24.
    ''' </summary>
    Private Sub txtNumDiasTrabalho_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumDiasTrabalho.EnterKeyDown
        Dim NumDiasTrabalho As Integer = 0
        If IsNumeric(Me.txtNumDiasTrabalho.Text) Then
            NumDiasTrabalho = CInt(Me.txtNumDiasTrabalho.Text)
        End If
        ' Rewrites txtVencimento from the days worked through sUtilVenc, replacing any value typed
        ' there. It then recalculates the absences from the new value, just as Enter in
        ' txtVencimento would.
        Me.txtVencimento.Text = CStr(sUtilVenc.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(2, 30.0#, _PVencHorario, NumDiasTrabalho, 0.0#, _PHorarioCompleto, PDocente, AnoVenc, mesVenc))
        CalculaValoresFaltasDescontar(CDbl(Me.txtVencimento.Text), True)
    End Sub
#End Region

#Region "RETROACTIVOS ALTERACOES POSICAO REMUNERATORIA"
    ''' <summary>
    ''' Clicks on the month count, monthly value, alterations total and effect date open the window
    ''' only when CheckNovaJanelaRetroAltPosRemun returns True.
    ''' </summary>
    Private Sub txtNMesesAltPosRemunAA_Click(sender As Object, e As EventArgs) Handles txtNMesesAltPosRemunAA.Click
        If CheckNovaJanelaRetroAltPosRemun() Then
            AbreJanelaRetroAltPosRemun()
        End If

    End Sub
    ''' <summary>
    ''' Enter in the month count or monthly value recalculates through CalculaValoresAltPosRemunAA.
    ''' </summary>
    Private Sub txtNMesesAltPosRemunAA_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNMesesAltPosRemunAA.EnterKeyDown
        CalculaValoresAltPosRemunAA()
    End Sub


    Private Sub txtValorMesAltPosRemunAA_Click(sender As Object, e As EventArgs) Handles txtValorMesAltPosRemunAA.Click
        If CheckNovaJanelaRetroAltPosRemun() Then
            AbreJanelaRetroAltPosRemun()
        End If
    End Sub
    Private Sub txtValorMesAltPosRemunAA_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorMesAltPosRemunAA.EnterKeyDown
        CalculaValoresAltPosRemunAA()
    End Sub

    ''' <summary>
    ''' Receives the total through the dialog's AlterouDados event. The effect date is written only
    ''' when both the start year and month are nonzero, since New Date rejects a zero month or year;
    ''' for example, year 2024 and month 3 give 1 March 2024.
    ''' </summary>
    Private Sub CriouRetroativosAltPosRemunAA(ValorR As Double)
        If DTOVencRP._AnoInicioRetroativoAltPosRemunAA <> 0 AndAlso DTOVencRP._MesInicioRetroativoAltPosRemunAA <> 0 Then
            ' When Inicio is False, ticking this box also clears chkFacultativasR through its
            ' CheckedChanged handler.
            Me.chkObrigatoriasR.Checked = True
            Me.msktxtDataEfeitoAltRemunAA.Text = New Date(DTOVencRP._AnoInicioRetroativoAltPosRemunAA,
                                                          DTOVencRP._MesInicioRetroativoAltPosRemunAA,
                                                          1).To_ddmmyyyy_ZeroPadded
        End If

        ' The total is written even when no effect date was set.
        Me.txtAlteracoesObrigFacultR.Text = Utils.FormatarTexto2CasaDecimais(ValorR)
    End Sub

    Private Sub txtAlteracoesObrigFacultR_Click(sender As Object, e As EventArgs) Handles txtAlteracoesObrigFacultR.Click
        If CheckNovaJanelaRetroAltPosRemun() Then
            AbreJanelaRetroAltPosRemun()
        End If
    End Sub
    'CHECK PARA ABERTURA DA JANELA DE RETROATIVOS PARA ALTERAÇÕES N VENC BASE - MÊS ACTUAL
    'SE TRUE, ABRE JANELA NOVA, ALTERAR_POSICAO_REMUNERATORIA
    'SE FALSE, ABRE JANELA ANTIGA, RETROATIVOS
    Private Function CheckNovaJanelaRetroAltPosRemun() As Boolean
        ' Before 2024 the old window is used, and after 2024 the new one. Within 2024 only the
        ' listed mesVenc values keep the old window; for example, mesVenc 21 gives False and
        ' mesVenc 8 gives True.
        If (AnoVenc = 2024) Then
            If ({1, 21, 31}).Contains(mesVenc) Then
                Return False
            Else
                Return True
            End If
        ElseIf (AnoVenc > 2024) Then
            Return True
        Else
            Return False
        End If
    End Function

    'CHECK PARA ABERTURA DA JANELA DE RETROATIVOS VENC BASE - MÊS ACTUAL
    'SE TRUE, ABRE JANELA NOVA, 
    'SE FALSE, ABRE JANELA ANTIGA
    Private Function CheckNovaJanelaRetroVencBaseAA() As Boolean
        ' Same year split as CheckNovaJanelaRetroAltPosRemun, with a longer list of 2024 mesVenc
        ' values; for example, 2024 with mesVenc 7 gives False, 2024 with mesVenc 8 gives True,
        ' and any year before 2024 gives False.
        If (AnoVenc = 2024) Then
            If ({1, 21, 31, 2, 22, 32, 3, 23, 33, 4, 24, 34, 5, 25, 35, 6, 26, 36, 7, 27, 37}).Contains(mesVenc) Then
                Return False
            Else
                Return True
            End If
        ElseIf (AnoVenc > 2024) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Shares JVencBaseRetroAlpPosRemun with AbreJanelaRetroVencBaseAA. Only the list, the boolean
    ''' after PIndice (False here) and the result handler differ. JanelaBloqueada is passed along
    ''' rather than applied here.
    ''' </summary>
    Private Sub AbreJanelaRetroAltPosRemun()

        Dim F As New JVencBaseRetroAlpPosRemun()

        ' The handler writes the dialog's total into txtAlteracoesObrigFacultR.
        AddHandler F.AlterouDados, AddressOf CriouRetroativosAltPosRemunAA

        F.PopulateForm(DTOVencRP, DTOVencRP._LRetroativosAltPosRemunAA, PKPessoal, AnoVenc, mesVenc, PVencimentoBase,
                                 True, 0, JanelaBloqueada, PIndice, False, _DescontaSS, 0, _PDocente)
        F.ShowDialog()

    End Sub

    Private Sub msktxtDataEfeitoAltRemunAA_Click(sender As Object, e As EventArgs) Handles msktxtDataEfeitoAltRemunAA.Click
        If CheckNovaJanelaRetroAltPosRemun() Then
            AbreJanelaRetroAltPosRemun()
        End If
    End Sub

#End Region

#Region "FORMCLOSING"
    ''' <summary>
    ''' While _TemAlteracoes is set, the close is cancelled after the warning, so the form stays
    ''' open until the changes are validated.
    ''' </summary>
    Private Sub JVencimentoBase_FormClosing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _TemAlteracoes Then
            MyMsg.W("Efetuou alterações. Terá que validar.")
            e.Cancel = True
        End If
    End Sub
#End Region


#Region "RETROACTIVOS VENCIMENTO BASE ANO ANTERIOR"

    Private Sub AbreJanelaRetroVencBaseAA()

        ' Same dialog class as the position-change window, but it uses _LRetroativosVencBaseAA,
        ' passes True after PIndice and sends results to CriouRetroativosVencBaseAA.
        Dim F As New JVencBaseRetroAlpPosRemun()

        AddHandler F.AlterouDados, AddressOf CriouRetroativosVencBaseAA

        F.PopulateForm(DTOVencRP, DTOVencRP._LRetroativosVencBaseAA, PKPessoal, AnoVenc, mesVenc, PVencimentoBase,
                                     True, 0, JanelaBloqueada, PIndice, True, _DescontaSS, 0, _PDocente)
        F.ShowDialog()

    End Sub

    ''' <summary>
    ''' The effect date is set only when both the DTOVencRP year and month are nonzero, so New Date
    ''' never gets a zero. The same total fills both the month subtotal and the previous-years
    ''' total.
    ''' </summary>
    Private Sub CriouRetroativosVencBaseAA(ValorR As Double)
        If DTOVencRP._AnoInicioRetroativoAA <> 0 AndAlso DTOVencRP._MesInicioRetroativoAA <> 0 Then
            Me.msktxtDataEfeitoMes.Text = New Date(DTOVencRP._AnoInicioRetroativoAA, DTOVencRP._MesInicioRetroativoAA, 1).To_ddmmyyyy_ZeroPadded
        End If

        'SUBTOTAL
        Me.txtTotalMeses.Text = Utils.FormatarTexto2CasaDecimais(ValorR)
        Me.txtTotalRetroactivosAnosEconomicoaAnteriores.Text = Utils.FormatarTexto2CasaDecimais(ValorR)

    End Sub

    Private Sub msktxtDataEfeitoMes_Click(sender As Object, e As EventArgs) Handles msktxtDataEfeitoMes.Click
        If CheckNovaJanelaRetroVencBaseAA() Then
            AbreJanelaRetroVencBaseAA()
        End If
    End Sub

#End Region
End Class
