' Compares, for one year and month, the amounts already recorded for three funding sources (FF)
' against the amount to pay computed from CGA or SS file lines, in two grid rows: one for the
' salary sheet and one for the guide. Populate stores the period and file lines, reads the three
' FF codes and fills the FF combo; a change of selection in that combo rebuilds the service for
' the chosen FF, reloads the records, redraws the grid and sets what may be edited. Editing a
' value to pay recomputes that row's difference. Saving adds each row's difference into the stored
' rubric and guide records, then calls Populate again so everything is reloaded from the saved
' data.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs

Public Class JFolhaVencimentosGuia
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Runs on first load and again after every save, so it must leave the form fully rebuilt. The
    ''' fields are set before FillComboFF because the combo's selection handler reads them, and
    ''' dirty warnings stay off until the end so the programmatic refill does not count as a user
    ''' change.
    ''' </summary>
    Public Sub Populate(ano As Integer, mes As Integer, isCGA As Boolean, linhasFicheiroCGA As List(Of DTOLinhaFicheiroCGA), linhasFicheiroSS As List(Of DTOLinhaFicheiroSS))
        Cursor = Cursors.WaitCursor

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _ano = ano
        _mes = mes

        _isCGA = isCGA

        ' The three FF codes are read per year, and FF 123 also per month; they become the combo
        ' values, the column headers and the keys that pick which guide bucket a save changes.
        _ff111 = GLOBAL_.FFService.GetFF_111(_ano, "")
        _ff123 = GLOBAL_.FFService.GetFF_123(_ano, _mes, "")
        _ff242 = InovarServices.Pessoal.UtilVencimentosService.GetFF242(_ano)

        _linhasFicheiroCGA = linhasFicheiroCGA
        _linhasFicheiroSS = linhasFicheiroSS

        ' The check stops the title from growing each time Populate runs again after a save, e.g.
        ' "Guia (CGA) (CGA)".
        Dim sufixo = String.Format(" ({0})", If(_isCGA, "CGA", "SS"))
        If Not Text.EndsWith(sufixo) Then
            Text &= sufixo
        End If

        FillComboFF()

        dirtyWarning.SetWarningsToEnableTo(True)
        Cursor = Cursors.Default
    End Sub

    Private Sub InitializeFolhaVencimentosGuiaService()
        ' The service takes the selected FF when it is built, so it is rebuilt on every combo
        ' change instead of being kept.
        _folhaVencimentosGuiaService = New FolhaVencimentosGuiaService(_isCGA,
                                                                       UserHelper.IDDaEscola,
                                                                       _ano,
                                                                       _mes,
                                                                       GetFF(),
                                                                       UserHelper.EscolaEscolaContinente,
                                                                       UserHelper.TratarNumDiasSSHorIncompletos)
    End Sub

    Private Function GetFF() As Integer
        Return cmbFF.SelectedValue
    End Function

    ''' <summary>
    ''' Detaches the old binding before clearing, because this method runs again on every Populate.
    ''' </summary>
    Private Sub FillComboFF()
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim dtFFs As New DataTable
        dtFFs.Columns.Add("ID", GetType(Integer))
        dtFFs.Columns.Add("Value", GetType(String))

        ' Each FF code is both the combo item and the header of its current-value column, so the
        ' headers always match the year's codes.
        dtFFs.Rows.Add(_ff111, CStr(_ff111))
        dgtValorAtual111.HeaderText = _ff111

        dtFFs.Rows.Add(_ff123, CStr(_ff123))
        dgtValorAtual123.HeaderText = _ff123

        dtFFs.Rows.Add(_ff242, CStr(_ff242))
        dgtValorAtual242.HeaderText = _ff242

        dtFFs.AcceptChanges()

        Gui.FillCombo(cmbFF, dtFFs, "Value", "ID")
        ' Defaults the selection to FF 111, so after a save the form always comes back on FF 111
        ' whatever was chosen before.
        cmbFF.SelectedValue = _ff111
    End Sub

    ''' <summary>
    ''' Row 0 is always the salary sheet and row 1 the guide; btGravar_Click and ManageVisibility
    ''' depend on that order. No rows are added when the sheet description is missing, even if a
    ''' guide exists.
    ''' </summary>
    Private Sub FillDG()
        DG.Rows.Clear()

        _folhaVencimentos = _folhaVencimentosGuiaService.GetFolhaVencimentos(GetFF(), UserHelper.EscolaNIFEscola)
        _folhaVencimentosDescr = _folhaVencimentosGuiaService.GetFolhaVencimentosDescr(_folhaVencimentos)
        _guia = _folhaVencimentosGuiaService.GetGuia(GetFF(), _mes)

        If _folhaVencimentosDescr IsNot Nothing Then
            Dim valorAtual_111 = _folhaVencimentosGuiaService.GetValorAtual_FolhaVencimentos(_ff111, UserHelper.EscolaNIFEscola)
            Dim valorAtual_123 = _folhaVencimentosGuiaService.GetValorAtual_FolhaVencimentos(_ff123, UserHelper.EscolaNIFEscola)
            Dim valorAtual_242 = _folhaVencimentosGuiaService.GetValorAtual_FolhaVencimentos(_ff242, UserHelper.EscolaNIFEscola)

            Dim valorPagar = _folhaVencimentosGuiaService.GetValorPagar_FolhaVencimentos(_linhasFicheiroCGA, _linhasFicheiroSS)
            ' The current total adds all three FF columns whatever FF is selected, so the
            ' difference compares the full recorded amount with the full amount to pay.
            Dim valorAtualTotal = valorAtual_111 + valorAtual_123 + valorAtual_242

            Dim diferenca = _folhaVencimentosGuiaService.GetDiferenca(valorAtualTotal, valorPagar)

            Dim valorAtual_111_Guia = _folhaVencimentosGuiaService.GetValorAtual_Guia(_ff111)
            Dim valorAtual_123_Guia = _folhaVencimentosGuiaService.GetValorAtual_Guia(_ff123)
            Dim valorAtual_242_Guia = _folhaVencimentosGuiaService.GetValorAtual_Guia(_ff242)

            Dim valorPagar_Guia = _folhaVencimentosGuiaService.GetValorPagar_Guia(_linhasFicheiroCGA, _linhasFicheiroSS)
            Dim valorAtualTotal_Guia = valorAtual_111_Guia + valorAtual_123_Guia + valorAtual_242_Guia

            Dim diferencaGuia = _folhaVencimentosGuiaService.GetDiferenca(valorAtualTotal_Guia, valorPagar_Guia)
            Dim rubrica_atividade = ""

            ' Buscar rubrica/ativ mais usada
            If _folhaVencimentosDescr.FolhaVencDescr_Rubricas IsNot Nothing AndAlso _folhaVencimentosDescr.FolhaVencDescr_Rubricas.Any() Then
                Dim dc_rubricaAtiv = _folhaVencimentosGuiaService.GetDCRubricaAtividadeValor(_folhaVencimentosDescr.FolhaVencDescr_Rubricas, UserHelper.EscolaNIFEscola)

                ' Picks the key with the largest value; on a tie the later entry wins because the
                ' left one is kept only when strictly greater, e.g. {A: 5, B: 5} gives B.
                rubrica_atividade = dc_rubricaAtiv.Aggregate(Function(l, r) If(l.Value > r.Value, l, r)).Key
            End If

            ' When both rows are off by the same magnitude, each difference is moved into the
            ' other row's value to pay and both are cleared. Example: valorPagar 100,
            ' valorPagar_Guia 50, diferenca 5, diferencaGuia -5 gives valorPagar 95,
            ' valorPagar_Guia 55 and both differences 0, rounded to two decimals.
            If diferenca <> 0 AndAlso diferencaGuia <> 0 AndAlso Math.Abs(diferenca) = Math.Abs(diferencaGuia) Then
                valorPagar = GLOBAL_.UtilService.Arredonda(valorPagar + diferencaGuia, 2)
                diferencaGuia = 0

                valorPagar_Guia = GLOBAL_.UtilService.Arredonda(valorPagar_Guia + diferenca, 2)
                diferenca = 0
            End If

            ' Linha FolhaVencimentos
            Dim iRow = DG.Rows.Add("Folha de vencimentos", valorAtual_111, valorAtual_123, valorAtual_242, valorPagar, diferenca, rubrica_atividade)
            ' Colours the difference by sign; the combo below is filled with the sheet's
            ' rubric/activity choices, with the most used one preselected.
            SetCellStyle_Diferenca(DG(CInt(dgtDiferenca.Index), iRow))
            CType(DG(CInt(dgtCmbRubricaAtividade.Index), iRow), DataGridViewComboBoxCell).SetDataSource(_folhaVencimentosGuiaService.GetDSRubricaAtividade(True, _folhaVencimentosDescr.FolhaVencDescr_Rubricas, UserHelper.EscolaNIFEscola), "Key", "Value")

            ' Linha Guia
            iRow = DG.Rows.Add("Guia", valorAtual_111_Guia, valorAtual_123_Guia, valorAtual_242_Guia, valorPagar_Guia, diferencaGuia, "D")
            SetCellStyle_Diferenca(DG(CInt(dgtDiferenca.Index), iRow))
            CType(DG(CInt(dgtCmbRubricaAtividade.Index), iRow), DataGridViewComboBoxCell).SetDataSource(_folhaVencimentosGuiaService.GetDSRubricaAtividade(False, _folhaVencimentosDescr.FolhaVencDescr_Rubricas, UserHelper.EscolaNIFEscola), "Key", "Value")

            ' Wrapping and row resizing let long rubric/activity texts show in full.
            DG.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

            DG.AutoResizeRows()
        End If
    End Sub

    ''' <summary>
    ''' Save stays hidden unless a sheet or guide was loaded. Editing is allowed only while neither
    ''' loaded record has a payment date, and the value-to-pay and rubric cells follow the same rule
    ''' as the button.
    ''' </summary>
    Private Sub ManageVisibility()
        btGravar.Visible = False

        If _folhaVencimentosDescr IsNot Nothing OrElse _guia IsNot Nothing Then
            Dim visible = (_folhaVencimentosDescr Is Nothing OrElse String.IsNullOrWhiteSpace(_folhaVencimentosDescr.Data_Pagamento)) AndAlso (_guia Is Nothing OrElse String.IsNullOrWhiteSpace(_guia.Data_Pagamento))
            btGravar.Visible = visible

            For Each row As DataGridViewRow In DG.Rows
                row.Cells(dgtValorPagar.Name).ReadOnly = Not visible
                row.Cells(dgtCmbRubricaAtividade.Name).ReadOnly = Not visible
            Next
        End If
    End Sub

    ''' <summary>
    ''' The value is rounded to two decimals before the sign test, so a residue such as 0.004
    ''' becomes 0.00 and is shown grey instead of green.
    ''' </summary>
    Private Sub SetCellStyle_Diferenca(cell As DataGridViewCell)
        Dim dblValor As Double = GLOBAL_.UtilService.Arredonda(_sUtil.CDouble(cell.Value.ToString()), 2)

        If (dblValor > 0) Then
            cell.Style.ForeColor = Color.Green
        ElseIf (dblValor < 0) Then
            cell.Style.ForeColor = Color.Red
        Else
            cell.Style.ForeColor = Color.DimGray
        End If
    End Sub

    ''' <summary>
    ''' Takes the differences shown in the grid, not recomputed ones, and writes them to the sheet
    ''' first and the guide second.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim utilVencimentos As New InovarServices.Pessoal.UtilVencimentosFolhas()

        Dim nomeUtilizador = Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context))
        Dim logIP = UserHelper.LogUtilizadorIP

        ' ====================================================================================
        ' 1. Folha de Vencimentos
        ' ====================================================================================
        If _folhaVencimentosDescr IsNot Nothing AndAlso _folhaVencimentosDescr.FolhaVencDescr_Rubricas IsNot Nothing AndAlso _folhaVencimentosDescr.FolhaVencDescr_Rubricas.Any() Then
            ' The combo value of row 0 is read as three '#'-separated parts: the rubric line key,
            ' then an activity and a code. The last two are joined again and compared with each
            ' known activity/code pair below.
            Dim rubricaSigla = DG(CInt(dgtCmbRubricaAtividade.Index), 0).Value.ToString().Split("#"c)
            Dim rubrica = _sUtil.CInteger(rubricaSigla(0))
            Dim folhaRubrica = _folhaVencimentosDescr.FolhaVencDescr_Rubricas.FirstOrDefault(Function(x) x.PK_FolhaVencDescrRubricas = rubrica)
            Dim novoDescricao = String.Join("#", rubricaSigla(1), rubricaSigla(2))
            Dim valorDiferenca = _sUtil.CDouble(DG(CInt(dgtDiferenca.Index), 0).Value.ToString())

            ' ====================================================================================
            ' 1.1 Descrições linhas
            ' ====================================================================================
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_190(_ano), 190) Then
                folhaRubrica.Activ190_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_191(_ano, UserHelper.EscolaNIFEscola), 191) Then
                folhaRubrica.Activ191_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_192(_ano, UserHelper.EscolaNIFEscola), 192) Then
                folhaRubrica.Activ192_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_197(_ano), 197) Then
                folhaRubrica.Activ197_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_198(_ano), 198) Then
                folhaRubrica.Activ198_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_199(_ano), 199) Then
                folhaRubrica.Activ199_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_957(), 957) Then
                folhaRubrica.Activ957_Valor += valorDiferenca
            End If
            If novoDescricao = String.Join("#", GLOBAL_.ActivService.GetAtiv_519(_ano), 519) Then
                folhaRubrica.Activ519_Valor += valorDiferenca
            End If
            ' The line total is rebuilt from all eight activity buckets, so it stays equal to
            ' their sum after one of them changes.
            folhaRubrica.Valor_Total = folhaRubrica.Activ190_Valor + folhaRubrica.Activ191_Valor + folhaRubrica.Activ192_Valor + folhaRubrica.Activ197_Valor + folhaRubrica.Activ198_Valor + folhaRubrica.Activ199_Valor + folhaRubrica.Activ957_Valor + folhaRubrica.Activ519_Valor

            utilVencimentos.ActualizaRegistoFolhaVencimentosDescricaoRubrica(_folhaVencimentosDescr.PK_FolhaVencDescricao,
                                                                             rubrica,
                                                                             folhaRubrica.FK_Rubrica,
                                                                             folhaRubrica.Sigla_Rubrica,
                                                                             folhaRubrica.Activ190_Valor,
                                                                             folhaRubrica.Activ191_Valor,
                                                                             folhaRubrica.Activ192_Valor,
                                                                             folhaRubrica.Activ197_Valor,
                                                                             folhaRubrica.Activ198_Valor,
                                                                             folhaRubrica.Activ199_Valor,
                                                                             folhaRubrica.Activ957_Valor,
                                                                             folhaRubrica.Activ519_Valor,
                                                                             nomeUtilizador, logIP)

            ' ====================================================================================
            ' 1.2 Cabeçalho
            ' ====================================================================================
            Dim valorTotalDescricao = _folhaVencimentosDescr.FolhaVencDescr_Rubricas.Sum(Function(x) x.Valor_Total)
            utilVencimentos.ActualizaValorTotalFolhaDescricao(_folhaVencimentosDescr.PK_FolhaVencDescricao,
                                                              valorTotalDescricao,
                                                              logIP)
        End If

        ' ====================================================================================
        ' 2. Guia
        ' ====================================================================================
        If _guia IsNot Nothing AndAlso DG.Rows.Count > 1 Then
            Dim fk_FF = GetFF()
            Dim fk_Escola = UserHelper.IDDaEscola
            Dim linha_F_ou_D = If(DG(CInt(dgtCmbRubricaAtividade.Index), 1).Value.ToString() = "D", True, False)
            Dim valor_diferenca = _sUtil.CDouble(DG(CInt(dgtDiferenca.Index), 1).Value.ToString())

            If fk_FF = _ff111 Then
                If linha_F_ou_D Then
                    _guia._FF111ValorD += valor_diferenca
                Else
                    _guia._FF111ValorND += valor_diferenca
                End If
                _guia._FF111Valor = _guia._FF111ValorD + _guia._FF111ValorND
            ElseIf fk_FF = _ff123 Then
                If linha_F_ou_D Then
                    _guia._FF123ValorD += valor_diferenca
                Else
                    _guia._FF123ValorND += valor_diferenca
                End If
                _guia._FF123Valor = _guia._FF123ValorD + _guia._FF123ValorND
            ElseIf fk_FF = _ff242 Then
                If linha_F_ou_D Then
                    _guia._FF242ValorD += valor_diferenca
                Else
                    _guia._FF242ValorND += valor_diferenca
                End If
                _guia._FF242Valor = _guia._FF242ValorD + _guia._FF242ValorND
            End If

            _guia.Valor_Guia = _guia._FF111Valor + _guia._FF123Valor + _guia._FF242Valor

            utilVencimentos.GravaGuiaDescontoVencimento(fk_Escola, _ano, _mes, fk_FF, _guia, nomeUtilizador, logIP)
        End If

        ' Reloading through Populate replaces the records and grid with the saved state, so a
        ' second click does not add the same difference again.
        Populate(_ano, _mes, _isCGA, _linhasFicheiroCGA, _linhasFicheiroSS)
    End Sub

    ''' <summary>
    ''' Only edits to the value-to-pay column recompute the difference. Writing the difference cell
    ''' raises this event again, but its column does not match, so there is no loop; the cell's
    ''' colour is not refreshed here.
    ''' </summary>
    Private Sub DG_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DG.CellValueChanged
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = dgtValorPagar.Index Then
            Dim valorAtual = _sUtil.CDouble(DG.Rows(e.RowIndex).Cells(dgtValorAtual111.Name).Value.ToString()) +
                             _sUtil.CDouble(DG.Rows(e.RowIndex).Cells(dgtValorAtual123.Name).Value.ToString()) +
                             _sUtil.CDouble(DG.Rows(e.RowIndex).Cells(dgtValorAtual242.Name).Value.ToString())
            Dim valorPagar = _sUtil.CDouble(DG.Rows(e.RowIndex).Cells(dgtValorPagar.Name).Value.ToString())

            DG.Rows(e.RowIndex).Cells(dgtDiferenca.Name).Value = _folhaVencimentosGuiaService.GetDiferenca(valorAtual, valorPagar)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the service must exist for the new FF before FillDG uses it, and
    ''' ManageVisibility reads the records that FillDG has just loaded.
    ''' </summary>
    Private Sub cmbFF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedIndexChanged
        InitializeFolhaVencimentosGuiaService()

        FillDG()

        ManageVisibility()
    End Sub

    ''' <summary>
    ''' Turned off during Populate and on again at its end.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    Private _ano As Integer
    Private _mes As Integer

    Private _isCGA As Boolean

    Private _ff111 As Integer
    Private _ff123 As Integer
    Private _ff242 As Integer

    ''' <summary>
    ''' Kept so that FillDG and the reload after a save can compute the value to pay again from the
    ''' same file lines.
    ''' </summary>
    Private _linhasFicheiroCGA As List(Of DALDTOs.DTOLinhaFicheiroCGA)
    Private _linhasFicheiroSS As List(Of DALDTOs.DTOLinhaFicheiroSS)

    Private _folhaVencimentosGuiaService As FolhaVencimentosGuiaService

    ''' <summary>
    ''' Loaded by FillDG for the selected FF, then changed and saved by btGravar_Click;
    ''' ManageVisibility uses their payment dates.
    ''' </summary>
    Private _folhaVencimentos As DALDTOs.DTOFolhaVencimentos
    Private _folhaVencimentosDescr As DTOFolhaVencimentosDescricao
    Private _guia As DALDTOs.DTOGuiaDescontoVencimento

    Private _sUtil As New GLOBAL_.UtilService
End Class
