' Lets the user move payroll amounts between two funding sources (FF) of the same year and month:
' a source FF obtained from the FF service and the target FF passed to PopulateForm. PopulateForm
' must run first. It stores the period and both FFs in fields, loads both payroll sheets, and
' fills one grid per sheet with its CGA and SS rubric rows. The user types the total to
' requisition, which sets the difference against the target's current value, then picks an
' activity and an amount per rubric in each grid. btGravar_Click builds and checks two rubric
' lists, and after confirmation UpdateFolhas saves them and raises AjustouFF.
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarServices
Imports Gizmox.WebGui.Forms

Public Class JAjustarTotaisMudaFF
    Inherits FormBase

#Region "Events"

    ''' <summary>
    ''' Raised by UpdateFolhas only after a confirmed save, once this form has already been closed
    ''' and disposed.
    ''' </summary>
    Public Event AjustouFF()

#End Region

#Region "Variables Class"

    ''' <summary>
    ''' Used only for saving the adjustment in UpdateFolhas; sF below is used only for loading the
    ''' two payroll sheets.
    ''' </summary>
    Dim sFNew As New Inovarservices.Pessoal.UtilVencimentoFolhasNew
    Dim sF As New InovarServices.Pessoal.UtilVencimentosFolhas
    ''' <summary>
    ''' Period and FFs set by PopulateForm; the combo, grid headers, activity matching in
    ''' btGravar_Click and the save all read them, so they stay zero until PopulateForm runs.
    ''' </summary>
    Private _anoVenc As Int32 = 0
    Private _mesVenc As Int32 = 0
    Private _ffVenc As Int32 = 0
    ''' <summary>
    ''' Source FF whose sheet fills the "remover" grid, taken from the FF service for the year
    ''' rather than passed in by the caller.
    ''' </summary>
    Private _FFVencFixo As Int32 = 0
    ''' <summary>
    ''' User and IP log string passed to the save service.
    ''' </summary>
    Private _UtilizadorLOG As String = ""
    Private _EscolaContinente As Boolean = True
    Private _TratarDiasHorarioIncompleto As Boolean = True

    ''' <summary>
    ''' Rebuilt on every save attempt from the source grid and the target grid respectively, then
    ''' handed as-is to the save service by UpdateFolhas.
    ''' </summary>
    Private _FolhaRemover As New List(Of InovarServices.DALDTOs.DTOFolhaVencDescrRubricas)
    Private _FolhaAjustar As New List(Of InovarServices.DALDTOs.DTOFolhaVencDescrRubricas)

#End Region

#Region "Form Methods"

    ''' <summary>
    ''' Builds the activity choices shared by both grids' combo columns, with ID 0 "--" meaning no
    ''' activity, so btGravar_Click ignores a row until another entry is picked.
    ''' </summary>
    Private Sub PreencheComboAtiv()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Int32))
        dt.Columns.Add("Valor", GetType(String))
        dt.AcceptChanges()
        dt.Rows.Add(0, "--")

        ' Activity codes are resolved per year, and two of them also per school NIF, so the list
        ' can change from year to year.
        Dim values = {
            GLOBAL_.ActivService.GetAtiv_190(_anoVenc),
            GLOBAL_.ActivService.GetAtiv_191(_anoVenc, UserHelper.EscolaNIFEscola),
            GLOBAL_.ActivService.GetAtiv_192(_anoVenc, UserHelper.EscolaNIFEscola),
            GLOBAL_.ActivService.GetAtiv_197(_anoVenc),
            GLOBAL_.ActivService.GetAtiv_198(_anoVenc),
            GLOBAL_.ActivService.GetAtiv_199(_anoVenc)
        }.ToList()

        For Each value In values
            ' Skips codes already in the table, because different service calls may return the
            ' same code and a duplicate ID would show twice in the combo.
            If dt.Select("ID = " & value).Length = 0 Then
                dt.Rows.Add(value, value)
            End If
        Next

        dt.AcceptChanges()

        Gui.FillCombo(dgtCmbAtivRemover, dt, "Valor", "ID")
        Gui.FillCombo(dgtCmbAtivAjustar, dt, "Valor", "ID")
    End Sub

    ''' <summary>
    ''' Clears the grid and refills it from the sheet, first the rubrics of the first CGA
    ''' description, then those of the first SS description, each block under a read-only header
    ''' row.
    ''' </summary>
    Private Sub PreencheTabela(Folha As InovarServices.DALDTOs.DTOFolhaVencimentos, DG As DataGridView)

        Me.Cursor = Cursors.WaitCursor

        DG.Clear()

        ' A key of 0 is taken as no sheet for that period and FF, so the grid stays empty and
        ' nothing can be adjusted on that side.
        If Folha.PK_FolhaVencimentos = 0 Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim cGA = Folha.FolhaVenc_Descricao.FirstOrDefault(Function(x) x.EntidadePatronal_CGA = True)

        If cGA IsNot Nothing Then

            'DESCRICAO
            DG.Rows.Add(" » CGA", "--", "--", "--", "--", "--", "--", "--", 0, "--")
            DG.LastRow().ReadOnly = True

            For Each f In cGA.FolhaVencDescr_Rubricas
                ' The trailing 0 selects the "--" combo entry (ID 0), leaving the row inactive
                ' until the user picks an activity; the amount column starts empty.
                DG.Rows.Add(f.Sigla_Rubrica, f.Activ190_Valor, f.Activ191_Valor, f.Activ192_Valor, f.Activ197_Valor, f.Activ198_Valor, f.Activ199_Valor, f.Valor_Total, 0)
                ' The original DTO is kept in Tag; btGravar_Click reads it for the rubric identity
                ' and for the per-activity values that limit what may be removed.
                DG.LastRow().Tag = f
            Next

        End If

        Dim SS = Folha.FolhaVenc_Descricao.FirstOrDefault(Function(x) x.EntidadePatronal_SS = True)

        If SS IsNot Nothing Then

            'DESCRICAO
            DG.Rows.Add(" » SS", "--", "--", "--", "--", "--", "--", "--", 0, "--")
            DG.LastRow().ReadOnly = True

            For Each f In SS.FolhaVencDescr_Rubricas
                DG.Rows.Add(f.Sigla_Rubrica, f.Activ190_Valor, f.Activ191_Valor, f.Activ192_Valor, f.Activ197_Valor, f.Activ198_Valor, f.Activ199_Valor, f.Valor_Total, 0)
                DG.LastRow().Tag = f
            Next

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Entry point the caller must use before showing the form; loads both sheets and sets labels,
    ''' headers and the starting difference.
    ''' </summary>
    Public Sub PopulateForm(AnoVenc As Int32, MesVenc As Int32, FFVenc As Int32)

        Me.Cursor = Cursors.WaitCursor

        _anoVenc = AnoVenc
        _mesVenc = MesVenc
        _ffVenc = FFVenc
        ' Source FF for the "remover" side, resolved from the year alone.
        _FFVencFixo = GLOBAL_.FFService.GetFF_111(AnoVenc, "")
        _UtilizadorLOG = UserHelper.LogUtilizadorIP
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos

        Me.Text = "AJUSTAR TOTAIS DA FONTE DE FINANCIAMENTO " & _ffVenc

        'Totais
        Me.lblTotalRequisitar.Text = "Total a requisitar da FF " & _ffVenc
        Me.lblValorAtual.Text = "Valor atual da FF " & _ffVenc

        'GroupBox
        Me.GBFFDe.Text = " Remover da FF " & _FFVencFixo
        Me.GBFFPara.Text = " Ajustar na FF " & _ffVenc

        'Combo Refs
        PreencheComboAtiv()

        ' Source sheet, loaded with the same arguments as the target sheet below except for the
        ' FF.
        Dim FolhaVencimentoDe =
            sF.DaDadosFolhaVencimentos(
                UserHelper.IDDaEscola,
                _anoVenc,
                _mesVenc,
                _FFVencFixo,
                UserHelper.EscolaEscolaContinente,
                    False,
                    _TratarDiasHorarioIncompleto,
                    False,
                    UserHelper.EscolaNIFEscola
            )


        PreencheTabela(FolhaVencimentoDe, DGRubricasPorFolhaDe)

        'Changes Headers
        Me.dgtValor190De.HeaderText = GLOBAL_.ActivService.GetAtiv_190(_anoVenc).ToString
        Me.dgtValor191De.HeaderText = GLOBAL_.ActivService.GetAtiv_191(_anoVenc, UserHelper.EscolaNIFEscola).ToString
        Me.dgtValor192De.HeaderText = GLOBAL_.ActivService.GetAtiv_192(_anoVenc, UserHelper.EscolaNIFEscola).ToString
        Me.dgtValor197De.HeaderText = GLOBAL_.ActivService.GetAtiv_197(_anoVenc).ToString
        Me.dgtValor198De.HeaderText = GLOBAL_.ActivService.GetAtiv_198(_anoVenc).ToString
        Me.dgtValor199De.HeaderText = GLOBAL_.ActivService.GetAtiv_199(_anoVenc).ToString

        ' From 2025 the 191 column is hidden and its width given to the rubric column so the grid
        ' keeps its overall width; the same is done for the target grid below.
        If _anoVenc >= 2025 Then
            Me.dgtValor191De.Visible = False
            Me.dgtRubricaDe.Width += Me.dgtValor191De.Width
        End If


        Dim FolhaVencimentoPara = sF.DaDadosFolhaVencimentos(
                UserHelper.IDDaEscola,
                _anoVenc,
                _mesVenc,
                _ffVenc,
                UserHelper.EscolaEscolaContinente,
                    False,
                    _TratarDiasHorarioIncompleto,
                    False,
                    UserHelper.EscolaNIFEscola
            )

        PreencheTabela(FolhaVencimentoPara, DGRubricasPorFolhaPara)

        'Changes Headers
        Me.dgtValor190Para.HeaderText = GLOBAL_.ActivService.GetAtiv_190(_anoVenc).ToString
        Me.dgtValor191Para.HeaderText = GLOBAL_.ActivService.GetAtiv_191(_anoVenc, UserHelper.EscolaNIFEscola).ToString
        Me.dgtValor192Para.HeaderText = GLOBAL_.ActivService.GetAtiv_192(_anoVenc, UserHelper.EscolaNIFEscola).ToString
        Me.dgtValor197Para.HeaderText = GLOBAL_.ActivService.GetAtiv_197(_anoVenc).ToString
        Me.dgtValor198Para.HeaderText = GLOBAL_.ActivService.GetAtiv_198(_anoVenc).ToString
        Me.dgtValor199Para.HeaderText = GLOBAL_.ActivService.GetAtiv_199(_anoVenc).ToString

        If _anoVenc >= 2025 Then
            Me.dgtValor191Para.Visible = False
            Me.dgtRubricaPara.Width += Me.dgtValor191Para.Width
        End If

        'Atualiza o valor da FF
        Dim TotalRequerido As Double
        ' Current value of the target FF is the sum of Valor_Folha over all its descriptions, not
        ' only the CGA and SS ones shown in the grid.
        TotalRequerido = FolhaVencimentoPara.FolhaVenc_Descricao.Sum(Function(x) x.Valor_Folha)
        Me.txtValorAtual.Text = Utils.FormatarTexto2CasaDecimais(TotalRequerido)

        'Faz a diferença para com o requerido
        Me.txtDiferenca.Text = Utils.FormatarTexto2CasaDecimais(-1 * TotalRequerido)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Validates the edited grids and, if the totals balance, asks for confirmation; nothing is
    ''' saved here, UpdateFolhas does that when the user says yes.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click

        Me.Cursor = Cursors.WaitCursor

        'CLEAR LISTAS
        Me._FolhaRemover.Clear()
        Me._FolhaAjustar.Clear()

        'Valida se existe diferença - não pode dar zero
        Dim Diferenca As Double = 0
        ' Non-numeric text leaves the difference at 0, which is then rejected.
        If IsNumeric(Me.txtDiferenca.Text) Then
            Diferenca = CDbl(Me.txtDiferenca.Text)
        End If

        If Diferenca = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Dados", "A diferença no pode ser zero.")
            Exit Sub
        End If

        'Flag diferença negativa
        Dim DiferencaNegativa = Diferenca < 0

        'Percorre as ativ a remover da Fonte origem
        Dim ValorRemover As Double = 0

        For Each grdVal As DataGridViewRow In DGRubricasPorFolhaDe.Rows

            ' Skips the CGA and SS header rows.
            If grdVal.ReadOnly = True Then
                Continue For
            End If

            ' Only rows with an activity chosen and a numeric amount take part; others are left
            ' out of both the list and the total.
            If CInt(grdVal.Cells(dgtCmbAtivRemover.Name).Value) <> 0 AndAlso IsNumeric(grdVal.Cells(dgtValorRemover.Name).Value) Then

                'Get Rubrica da Grelha original
                'Create new object to insert change string
                Dim RubricaOri As InovarServices.DALDTOs.DTOFolhaVencDescrRubricas = grdVal.Tag
                Dim ativRemover As Integer = CInt(grdVal.Cells(dgtCmbAtivRemover.Name).Value)
                Dim ValARemoverEuro As Double = CDbl(grdVal.Cells(dgtValorRemover.Name).Value)

                If ValARemoverEuro < 0 Then
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Validação de Dados", "O valor da rubrica " & RubricaOri.Sigla_Rubrica & " não pode ser negativo.")
                    Exit Sub
                Else
                    ' Copies only the rubric identity and sets every value to 0, so the saved DTO
                    ' carries just the moved amount in the single activity column chosen below.
                    Dim RubricaRemover As New InovarServices.DALDTOs.DTOFolhaVencDescrRubricas(
                    RubricaOri.PK_FolhaVencDescrRubricas, RubricaOri.FK_Rubrica, RubricaOri.Sigla_Rubrica,
                    RubricaOri.Descricao_Rubrica, RubricaOri.Abreviatura_Rubrica, RubricaOri.Rubrica_Docente, RubricaOri.Rubrica_Retroactivo,
                    0, 0, 0, 0, 0, 0, 0, 0, 0
                   )

                    'Se for negativo torna-o negativo - para retirar valor
                    If DiferencaNegativa Then
                        ValARemoverEuro = -1 * ValARemoverEuro
                    End If

                    ' Cases are tried in order and the first match wins, so if two codes coincide
                    ' only the earlier branch runs; with no match the row is still added with all
                    ' values 0, yet its amount still counts toward the total.
                    Select Case ativRemover
                        'NOTA: Passa os valores negativos por causa da soma total da FF
                        Case GLOBAL_.ActivService.GetAtiv_190(_anoVenc)
                            ' Rejects a removal larger than what the original rubric holds for
                            ' that activity, comparing against the already signed amount.
                            If RubricaOri.Activ190_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ190_Valor = ValARemoverEuro
                        Case 191
                            If RubricaOri.Activ191_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ191_Valor = ValARemoverEuro
                        Case 192
                            If RubricaOri.Activ192_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ192_Valor = ValARemoverEuro
                        ' This combined activity code is stored in the 192 value, like the literal
                        ' 192 case.
                        Case GLOBAL_.ActivService.GetAtiv_191_192(_anoVenc, UserHelper.EscolaNIFEscola)
                            If RubricaOri.Activ192_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ192_Valor = ValARemoverEuro
                        Case GLOBAL_.ActivService.GetAtiv_197(_anoVenc)
                            If RubricaOri.Activ197_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ197_Valor = ValARemoverEuro
                        Case GLOBAL_.ActivService.GetAtiv_198(_anoVenc)
                            If RubricaOri.Activ198_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ198_Valor = ValARemoverEuro
                        Case GLOBAL_.ActivService.GetAtiv_199(_anoVenc)
                            If RubricaOri.Activ199_Valor < ValARemoverEuro Then
                                Me.Cursor = Cursors.Default
                                Utils.MostraMessageBox("Validação de Dados", "não pode retirar o valor da atividade " & ativRemover & ".")
                                Exit Sub
                            End If
                            RubricaRemover.Activ199_Valor = ValARemoverEuro

                    End Select

                    'Total de remocao
                    ValorRemover += ValARemoverEuro

                    _FolhaRemover.Add(RubricaRemover)

                End If

            End If

        Next

        'Percorre as ativ a ajustar na Fonte destino
        Dim ValorAjustar As Double = 0

        ' Same pass for the target grid, without the limit checks, since amounts are added to the
        ' target sheet rather than taken from it.
        For Each grdVal As DataGridViewRow In DGRubricasPorFolhaPara.Rows

            If grdVal.ReadOnly = True Then
                Continue For
            End If

            If CInt(grdVal.Cells(dgtCmbAtivAjustar.Name).Value) <> 0 AndAlso IsNumeric(grdVal.Cells(dgtValorAjustar.Name).Value) Then

                'Get Rubrica da Grelha original
                'Create new object to insert change string
                Dim RubricaOri As InovarServices.DALDTOs.DTOFolhaVencDescrRubricas = grdVal.Tag
                Dim ativRemover As Integer = CInt(grdVal.Cells(dgtCmbAtivAjustar.Name).Value)
                Dim ValARemoverEuro As Double = CDbl(grdVal.Cells(dgtValorAjustar.Name).Value)

                Dim RubricaRemover As New InovarServices.DALDTOs.DTOFolhaVencDescrRubricas(
                    RubricaOri.PK_FolhaVencDescrRubricas, RubricaOri.FK_Rubrica, RubricaOri.Sigla_Rubrica,
                    RubricaOri.Descricao_Rubrica, RubricaOri.Abreviatura_Rubrica, RubricaOri.Rubrica_Docente, RubricaOri.Rubrica_Retroactivo,
                    0, 0, 0, 0, 0, 0, 0, 0, 0
                   )

                ' The rubric object is built before this check, but any negative amount still
                ' stops the save.
                If ValARemoverEuro < 0 Then
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Validação de Dados", "O valor da rubrica " & RubricaOri.Sigla_Rubrica & " não pode ser negativo.")
                    Exit Sub
                End If

                'Se for negativo torna-o negativo - para ajustar valor
                If DiferencaNegativa Then
                    ValARemoverEuro = -1 * ValARemoverEuro
                End If

                Select Case ativRemover
                    Case GLOBAL_.ActivService.GetAtiv_190(_anoVenc)
                        RubricaRemover.Activ190_Valor = ValARemoverEuro
                    Case 191
                        RubricaRemover.Activ191_Valor = ValARemoverEuro
                    Case 192
                        RubricaRemover.Activ192_Valor = ValARemoverEuro
                    Case GLOBAL_.ActivService.GetAtiv_191_192(_anoVenc, UserHelper.EscolaNIFEscola)
                        RubricaRemover.Activ192_Valor = ValARemoverEuro
                    Case GLOBAL_.ActivService.GetAtiv_197(_anoVenc)
                        RubricaRemover.Activ197_Valor = ValARemoverEuro
                    Case GLOBAL_.ActivService.GetAtiv_198(_anoVenc)
                        RubricaRemover.Activ198_Valor = ValARemoverEuro
                    Case GLOBAL_.ActivService.GetAtiv_199(_anoVenc)
                        RubricaRemover.Activ199_Valor = ValARemoverEuro
                End Select

                'Total de ajuste
                ValorAjustar += ValARemoverEuro

                _FolhaAjustar.Add(RubricaRemover)


            End If

        Next

        'Faz validações
        ValorRemover = Math.Round(ValorRemover, 2)
        ValorAjustar = Math.Round(ValorAjustar, 2)
        ' Each side must move exactly the difference; for a difference of 300.00, removals of
        ' 300.00 and adjustments of 299.99 are refused.
        If ValorRemover <> Diferenca OrElse ValorAjustar <> Diferenca Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Dados", "Total a remover / ajustar não é igual à diferença.")
            Exit Sub
        End If

        'Verifica que o somatório SO pode ser zero
        Dim SoSerZero As Double = ValorAjustar - ValorRemover
        If SoSerZero <> 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Validação de Dados", "O somatório dos valores tem que ser zero.")
            Exit Sub
        End If

        Me.Cursor = Cursors.Default

        Dim msg As String = "Ajustar totais das folhas de vencimentos ?"

        Dim frm As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Ajustar totais",
            .ConteudoMensagem = msg
        }

        ' UpdateFolhas runs only if the user picks yes in the modal dialog; closing it any other
        ' way leaves both lists built but unsaved.
        AddHandler frm.BotaoSimClicked, AddressOf UpdateFolhas

        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Saves the two lists built by the last btGravar_Click in one service call, then closes the
    ''' form.
    ''' </summary>
    Private Sub UpdateFolhas()

        Me.Cursor = Cursors.WaitCursor

        sFNew.AjustaTotaisFolhaVenc_MudaFF(Me._FolhaRemover, Me._FolhaAjustar, Me._UtilizadorLOG)

        Me.Cursor = Cursors.Default

        Me.Close()
        Me.Dispose()

        ' Raised last, after Close and Dispose, so handlers should refresh their own data and not
        ' use this form's controls.
        RaiseEvent AjustouFF()

    End Sub

    ''' <summary>
    ''' Enter recomputes the difference as requisitioned minus current value, rounded to cents;
    ''' non-numeric text counts as 0, so requisitioning 1800 against 1500.00 gives 300.00.
    ''' </summary>
    Private Sub txtTotalRequisitar_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtTotalRequisitar.EnterKeyDown
        Dim Requisitar As Double = 0
        Dim ValorAtual As Double = 0

        If IsNumeric(txtTotalRequisitar.Text) Then
            Requisitar = CDbl(txtTotalRequisitar.Text)
        End If

        If IsNumeric(txtValorAtual.Text) Then
            ValorAtual = CDbl(txtValorAtual.Text)
        End If

        txtDiferenca.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(Requisitar - ValorAtual, 2))
    End Sub

    ''' <summary>
    ''' Runs after each cell edit in the source grid, skipping the column header and read-only rows,
    ''' and refreshes the total to remove.
    ''' </summary>
    Private Sub DGRubricasPorFolhaDe_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGRubricasPorFolhaDe.CellValidated
        If Not (e.RowIndex = -1 Or DGRubricasPorFolhaDe.ReadOnly = True) Then       ' verificar se é uma linha & se a Grid é editável

            If DGRubricasPorFolhaDe.Rows(e.RowIndex).ReadOnly = True Then       ' verificar se nao é uma linha ReadOnly
                Exit Sub
            End If

            With DGRubricasPorFolhaDe.Rows(e.RowIndex)

                'Formata Valores para garantir conversões
                If e.ColumnIndex = dgtValorRemover.Index Then
                    ' Rewrites the typed amount through the dot-to-comma helper so later IsNumeric
                    ' and CDbl calls read it the same way.
                    .Cells(dgtValorRemover.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtValorRemover.Index).Value)))
                End If

                CalculaTotalRemover()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Same handling for the target grid, refreshing the total to adjust after each edited cell.
    ''' </summary>
    Private Sub DGRubricasPorFolhaPara_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGRubricasPorFolhaPara.CellValidated
        If Not (e.RowIndex = -1 Or DGRubricasPorFolhaPara.ReadOnly = True) Then       ' verificar se é uma linha & se a Grid é editável
            If DGRubricasPorFolhaPara.Rows(e.RowIndex).ReadOnly = True Then       ' verificar se nao é uma linha ReadOnly
                Exit Sub
            End If

            With DGRubricasPorFolhaPara.Rows(e.RowIndex)

                'Formata Valores para garantir conversões
                If e.ColumnIndex = dgtValorRemover.Index Then

                    .Cells(dgtValorAjustar.Index).Value = CStr(Utils.CDoublePontosParaVirgula(CStr(.Cells(dgtValorAjustar.Index).Value)))

                End If

                CalculaTotalAjustar()

            End With
        End If
    End Sub

    ''' <summary>
    ''' Sums every numeric amount in the source grid, even on rows without a chosen activity, so
    ''' this displayed total may differ from the one btGravar_Click checks.
    ''' </summary>
    Private Sub CalculaTotalRemover()
        Dim Totalore190 As Double = 0
        For Each grdVal As DataGridViewRow In DGRubricasPorFolhaDe.Rows
            If IsNumeric(grdVal.Cells(dgtValorRemover.Name).Value) Then
                Totalore190 += CDbl(grdVal.Cells(dgtValorRemover.Name).Value)
            End If
        Next

        txtTotalRemover.Text = Utils.FormatarTexto2CasaDecimais(Totalore190)
    End Sub

    ''' <summary>
    ''' Same sum for the target grid; header rows hold "--" in the amount column and are skipped by
    ''' IsNumeric.
    ''' </summary>
    Private Sub CalculaTotalAjustar()
        Dim Totalore190 As Double = 0
        For Each grdVal As DataGridViewRow In DGRubricasPorFolhaPara.Rows
            If IsNumeric(grdVal.Cells(dgtValorAjustar.Name).Value) Then
                Totalore190 += CDbl(grdVal.Cells(dgtValorAjustar.Name).Value)
            End If
        Next

        txtTotalAjustar.Text = Utils.FormatarTexto2CasaDecimais(Totalore190)
    End Sub

#End Region

End Class
