' Edits one person's career progression record on a form. PopulateForm loads a
' DTOPessoalProgressaoCarreira into the text boxes and check boxes. Pressing Enter in an index or
' base pay box recomputes the four period amounts through ProgressaoCarreiraService. CmdGravar
' writes the boxes back into that same DTO and raises AlterouDados with it. PopulateForm must run
' first, because CalculaValores, the Enter handlers and the save all read the _dto, _Docente and
' _AnoRB fields it sets.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL

Public Class JProgCarreiraND

#Region "Events"
    ''' <summary>
    ''' Raised only by CmdGravar, carrying the DTO instance given to PopulateForm after it has been
    ''' updated in place.
    ''' </summary>
    Public Event AlterouDados(dto As DTOPessoalProgressaoCarreira)
#End Region

#Region "Variavel"
    Dim _dto As DTOPessoalProgressaoCarreira = Nothing
    Dim _NovoVencimentoBase As Double = 0
    Dim _Docente As Boolean = False
    ''' <summary>
    ''' Built in PopulateForm and passed with the person key to each service call that takes it.
    ''' </summary>
    Dim _AnoRB As String = ""
#End Region

#Region "Calcula Valores"
    ''' <summary>
    ''' Reads the current base pay and the new index, treating non-numeric text as 0. It asks the
    ''' service for values for the docente flag, calendar year, person and _AnoRB, then shows the
    ''' four period amounts with two decimals. It changes only _NovoVencimentoBase and the boxes,
    ''' never _dto.
    ''' </summary>
    Private Sub CalculaValores()
        Dim Indice As Integer = 0
        Dim vencimento As Double = 0
        If IsNumeric(Me.txtVencBaseAtual.Text) Then vencimento = CDbl(Me.txtVencBaseAtual.Text)
        If IsNumeric(Me.txtIndice.Text) Then Indice = CInt(Me.txtIndice.Text)

        Dim dto As DTOPessoalProgressaoCarreira = New InovarServices.Pessoal.ProgressaoCarreiraService().GenerateValores_Docente_NaoDocente(_Docente, Indice, vencimento, UserHelper.AnoCivilPrograma, _dto._FKPessoal, _AnoRB)

        ' CmdGravar saves the new index's pay, this value where the pay table has none. It
        ' changes only here and, for teachers, in PopulateForm.
        _NovoVencimentoBase = dto._NovoVencimentoBase
        Me.txtValorJan2018.Text = Utils.FormatarTexto2CasaDecimais(dto._ValorJaneiro2018)
        Me.txtValorSet2018.Text = Utils.FormatarTexto2CasaDecimais(dto._ValorSetembro2018)
        Me.txtValorMai19.Text = Utils.FormatarTexto2CasaDecimais(dto._ValorMaio2019)
        Me.txtValorDez19.Text = Utils.FormatarTexto2CasaDecimais(dto._ValorDezembro2019)

    End Sub
#End Region

#Region "Populate"
    Public Sub PopulateForm(dto As DTOPessoalProgressaoCarreira, Docente As Boolean)

        Me.Cursor = Cursors.WaitCursor
        _Docente = Docente
        ' Takes the first five and last two characters, so a text such as "2019/2020" gives
        ' "2019/20".
        _AnoRB = Strings.Left(UserHelper.AnoLectivoTexto, 5) & Strings.Right(UserHelper.AnoLectivoTexto, 2)

        Me.txtVencBaseAtual.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtIndiceAtual.Validator = Utils.PositiveInteger()
        Me.txtIndice.Validator = Utils.PositiveInteger()
        Me.txtValorJan2018.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtValorSet2018.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtValorMai19.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtValorDez19.Validator = Utils.PositiveAndNegativeDecimal_V2()

        _dto = dto
        Me.txtIndiceAtual.Text = CStr(_dto._IndiceAtual)
        Me.txtVencBaseAtual.Text = CStr(_dto._VencimentoBaseAtual)
        Me.txtDataEscalaoAtual.Text = _dto._DataEscalaoAtual
        ' Uses the DTO's own flag, not the Docente argument, so the box can then be changed only
        ' by code.
        If _dto._Docente Then
            Me.txtVencBaseAtual.Enabled = False
        End If

        Me.txtIndice.Text = CStr(_dto._NovoIndice)
        Me.txtDataEscalao.Text = _dto._NovaDataEscalao
        Me.txtValorJan2018.Text = Utils.FormatarTexto2CasaDecimais(_dto._ValorJaneiro2018)
        Me.txtValorSet2018.Text = Utils.FormatarTexto2CasaDecimais(_dto._ValorSetembro2018)
        Me.txtValorMai19.Text = Utils.FormatarTexto2CasaDecimais(_dto._ValorMaio2019)
        Me.txtValorDez19.Text = Utils.FormatarTexto2CasaDecimais(_dto._ValorDezembro2019)

        Me.chkECD.Checked = _dto._EstatutoCarreiraDocente
        Me.chkAtivoVencimento.Checked = _dto._AtivoParaVencimento

        ' chkRITS is never saved. It is restored here from "active for pay and not ECD", so a
        ' reloaded record shows one progression type again.
        If Not _dto._EstatutoCarreiraDocente AndAlso _dto._AtivoParaVencimento Then
            Me.chkRITS.Checked = True
        End If

        ' For non-docentes _NovoVencimentoBase stays at 0 until CalculaValores runs, and the index
        ' labels are renamed.
        If _Docente Then
            _NovoVencimentoBase = dto._NovoVencimentoBase
        Else
            Me.lblIndiceAtual.Text = "Nível"
            Me.lblNovoIndice.Text = "Nível"
        End If

        Me.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        ' A record that is active for pay needs exactly one of ECD or RITS, since their handlers
        ' uncheck each other. An inactive record saves with no type.
        If Me.chkAtivoVencimento.Checked Then
            If Not Me.chkECD.Checked AndAlso Not Me.chkRITS.Checked Then
                MyMsg.W("Não indicou o tipo de progressão")
                Return
            End If
        End If

        Dim vencimento As Double = 0
        Dim indiceAtual As Integer = 0
        Dim novoIndice As Integer = 0
        Dim novaDataEscalao As String = ""
        Dim DataEscalaoAtual As String = ""
        Dim ValorJan2018 As Double = 0
        Dim ValorSet2018 As Double = 0
        Dim ValorMai19 As Double = 0
        Dim ValorDez19 As Double = 0

        ' Non-numeric or blank boxes save as 0, and blank or invalid dates save as an empty
        ' string, so the DTO never receives text that cannot be parsed.
        If IsNumeric(Me.txtIndiceAtual.Text) Then indiceAtual = CInt(Me.txtIndiceAtual.Text)
        If IsNumeric(Me.txtVencBaseAtual.Text) Then vencimento = CDbl(Me.txtVencBaseAtual.Text)
        If IsNumeric(Me.txtIndice.Text) Then novoIndice = CInt(Me.txtIndice.Text)

        If IsNumeric(Me.txtValorJan2018.Text) Then ValorJan2018 = CDbl(Me.txtValorJan2018.Text)
        If IsNumeric(Me.txtValorSet2018.Text) Then ValorSet2018 = CDbl(Me.txtValorSet2018.Text)
        If IsNumeric(Me.txtValorMai19.Text) Then ValorMai19 = CDbl(Me.txtValorMai19.Text)
        If IsNumeric(Me.txtValorDez19.Text) Then ValorDez19 = CDbl(Me.txtValorDez19.Text)

        If Not Trim(Me.txtDataEscalaoAtual.Text) = "" AndAlso IsDate(Me.txtDataEscalaoAtual.Text) Then DataEscalaoAtual = Me.txtDataEscalaoAtual.Text
        If Not Trim(Me.txtDataEscalao.Text) = "" AndAlso IsDate(Me.txtDataEscalao.Text) Then novaDataEscalao = Me.txtDataEscalao.Text

        _dto._IndiceAtual = indiceAtual
        _dto._DataEscalaoAtual = DataEscalaoAtual
        _dto._VencimentoBaseAtual = vencimento
        _dto._NovoIndice = novoIndice
        _dto._NovaDataEscalao = novaDataEscalao
        ' The new base pay is the new index's, also when the index was typed without Enter (CalculaValores).
        _dto._NovoVencimentoBase = New InovarServices.Pessoal.ProgressaoCarreiraService().GenerateValores_Docente_NaoDocente(_Docente, novoIndice, _NovoVencimentoBase, UserHelper.AnoCivilPrograma, _dto._FKPessoal, _AnoRB)._NovoVencimentoBase
        _dto._ValorJaneiro2018 = ValorJan2018
        _dto._ValorSetembro2018 = ValorSet2018
        _dto._ValorMaio2019 = ValorMai19
        _dto._ValorDezembro2019 = ValorDez19
        _dto._AtivoParaVencimento = Me.chkAtivoVencimento.Checked
        ' Only the ECD flag is stored; RITS is derived again on load from these two flags.
        _dto._EstatutoCarreiraDocente = Me.chkECD.Checked

        ' Listeners run after the form is closed and disposed, so the DTO is the only output they
        ' get.
        Me.Close()
        Me.Dispose()
        RaiseEvent AlterouDados(_dto)

    End Sub

    Private Sub txtIndice_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtIndice.EnterKeyDown
        CalculaValores()
    End Sub

    Private Sub txtVencBaseAtual_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtVencBaseAtual.EnterKeyDown
        CalculaValores()
    End Sub

    ''' <summary>
    ''' Applies only to docentes. It derives the current base pay from the current index, writes it
    ''' into the base pay box, then recomputes the period amounts.
    ''' </summary>
    Private Sub txtIndiceAtual_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtIndiceAtual.EnterKeyDown

        If _Docente Then
            Dim Indice As Integer = 0
            If Not Trim(Me.txtIndiceAtual.Text) = "" AndAlso IsNumeric(Me.txtIndiceAtual.Text) Then
                Indice = CInt(Me.txtIndiceAtual.Text)
            End If

            '-- calcula o novo vencimento
            Dim _VLBase As Double = 0
            If _Docente Then
                _VLBase = 909.36
            Else
                _VLBase = 343.28
            End If

            ' The index is a percentage of the base. For example, index 150 gives 150 * 909.36 /
            ' 100 = 1364.04, rounded to two decimals.
            Dim novovenc As Double = GLOBAL_.UtilService.Arredonda(Indice * _VLBase / 100, 2)

            ' From calendar year 2020 the value is moved in three bands. For example, 650.00
            ' becomes 660.00, 690.00 becomes 693.13, and 909.36 becomes 909.36 + 2.72808, rounded
            ' to 912.09. A value between the bands, such as 692.00, stays unchanged.
            If UserHelper.AnoCivilAtivoNaSessao >= 2020 Then
                If novovenc >= 635.07 AndAlso novovenc <= 683.13 Then
                    novovenc = novovenc + 10
                ElseIf novovenc >= 683.14 AndAlso novovenc <= 691.06 Then
                    novovenc = 693.13
                ElseIf novovenc >= 693.14 Then
                    novovenc = Math.Round(novovenc + (novovenc * 0.003), 2)
                End If
            End If
            ' From 2022 the docente value is replaced. A half-time person gets the pay from their
            ' echelon table at this index. Anyone else gets GetVencBaseDocente's result for the
            ' index and the banded value.
            If UserHelper.AnoCivilAtivoNaSessao >= 2022 Then
                If _Docente Then
                    Dim s As InovarServices.Pessoal.TempoServicoService = New InovarServices.Pessoal.TempoServicoService
                    If s.CheckPessoalMeiaJornada(_dto._FKPessoal, _AnoRB) Then 'Docente com meia jornada
                        novovenc = New InovarServices.Pessoal.UtilVencimentosService().GetVencimentoBaseFuncionarioTabelaEscaloes(_dto._FKPessoal, Indice)
                    Else
                        '--- Funcionario docente tempo integral
                        Dim p As InovarServices.Pessoal.ProgressaoCarreiraService = New InovarServices.Pessoal.ProgressaoCarreiraService
                        novovenc = p.GetVencBaseDocente(Indice, novovenc)
                    End If
                End If
            End If
            ' The box is written before CalculaValores runs, because CalculaValores reads the base
            ' pay from this box.
            Me.txtVencBaseAtual.Text = Utils.FormatarTexto2CasaDecimais(novovenc)
            CalculaValores()
        End If
    End Sub

    ''' <summary>
    ''' The progression options are shown only while the record is marked active for pay.
    ''' </summary>
    Private Sub chkAtivoVencimento_CheckedChanged(sender As Object, e As EventArgs) Handles chkAtivoVencimento.CheckedChanged
        Me.pnlProgressao.Visible = Me.chkAtivoVencimento.Checked
    End Sub

    ''' <summary>
    ''' Together with chkRITS_CheckedChanged, this keeps at most one progression type checked.
    ''' Unchecking one leaves both unchecked, which the save check then rejects.
    ''' </summary>
    Private Sub chkECD_CheckedChanged(sender As Object, e As EventArgs) Handles chkECD.CheckedChanged
        If chkECD.Checked Then
            Me.chkRITS.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors chkECD_CheckedChanged, so checking RITS clears ECD.
    ''' </summary>
    Private Sub chkRITS_CheckedChanged(sender As Object, e As EventArgs) Handles chkRITS.CheckedChanged
        If chkRITS.Checked Then
            Me.chkECD.Checked = False
        End If
    End Sub
End Class
