' Edits the per-month amounts and per-day subsidy rows held in DTOVencParent for one employee's
' pay period, then pushes the result back into the caller's salary data. The caller sets the
' properties and then calls PopulateForm. PopulateForm fills the start-month combo, the month grid
' and the day grid, and snapshots the original month and day lists. Changing a month value or the
' start month recomputes the month total, the daily value and every day row; changing a day row
' recomputes only the day totals. Saving copies the text boxes into DTOVencParent, rewrites the
' principal rubric and its abono row, and raises AlterouDados; closing without saving restores the
' snapshots.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices, InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_

Public Class JParentalidade

    ''' <summary>
    ''' Raised by CmdGravar_Click after the form is closed and disposed, so every value travels in
    ''' the arguments. The last two arguments are always passed as 0 here.
    ''' </summary>
    Public Event AlterouDados(ValorAbono As Double, TemRetroactivo As Boolean, ValorRetroactivo As Double, ValorMultiMoeda As Double, RetroativoMultiMoeda As Double)

    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private ServicoVencFaltas As New InovarServices.Pessoal.UtilVencimentosFaltasService

    ''' <summary>
    ''' Set by BloqueiaDados. When true, the month dialog no longer opens and the day dialog opens
    ''' locked.
    ''' </summary>
    Private JanelaBloqueada As Boolean
    ''' <summary>
    ''' True while PopulateForm runs. It stops the combo handler from reloading months and limits
    ''' the month snapshot to the first load.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Copies of the month and day DTOs as first loaded. The grids edit the live DTOs in place, so
    ''' the form-closed handler needs these copies to undo unsaved edits.
    ''' </summary>
    Private DTOParentMesesInicial As New List(Of InovarServices.DALDTOs.DTOParentalidadeMeses)
    Private DTOParentDiasInicial As New List(Of InovarServices.DALDTOs.DTOParentalidadeDias)
    ''' <summary>
    ''' Set before Close in CmdGravar_Click so that the form-closed handler does not overwrite the
    ''' saved lists with the snapshots.
    ''' </summary>
    Private _GravouDados As Boolean = False
    ''' <summary>
    ''' Career progression data loaded in PopulateForm. When present, its
    ''' _ValorAlteracaoParaVencimento is subtracted from PVencBase before day rows are calculated.
    ''' </summary>
    Private _DtoProgC As DTOPessoalProgressaoCarreira = Nothing
    Private _Docente As Boolean
    Private _DtoDFunc As DALDTOs.DTOVencimentosDadosFunc = Nothing
    Private _FFVencimento As Integer = 0


#Region "Propriedades"

    ''' <summary>
    ''' Every property is hidden from the designer and must be set by the caller before
    ''' PopulateForm. The save path also needs DTO_VencBase, DG_Abonos and LAbonos.
    ''' </summary>
    <Browsable(False)>
    Public Property DTOVencParent As InovarServices.DALDTOs.DTOVencParentalidade

    <Browsable(False)>
    Public Property AnoVencimento As Int32

    <Browsable(False)>
    Public Property MesVencimento As Int32

    <Browsable(False)>
    Public Property PKPessoal As Int32

    <Browsable(False)>
    Public Property PVencBase As Double

    <Browsable(False)>
    Public Property DTO_VencBase As InovarServices.DALDTOs.DTOVencRubricaPrincipal

    <Browsable(False)>
    Public Property LAbonos As List(Of InovarServices.DALDTOs.DTOVencimentoAbono)

    ''' <summary>
    ''' The caller's abono grid. Each row's Tag must hold a DTOVencimentoAbono, and column 3 shows
    ''' its value.
    ''' </summary>
    <Browsable(False)>
    Public Property DG_Abonos As Gizmox.WebGUI.Forms.DataGridView

    <Browsable(False)>
    Public Property DescontaSS As Boolean

    <Browsable(False)>
    Public Property PHorario As Double

    <Browsable(False)>
    Public Property DTO_VencDoenca As InovarServices.DALDTOs.DTOVencDoenca
#End Region

    ''' <summary>
    ''' Recomputes the principal rubric's Valor_Processar after the day subsidies (TotalP) are taken
    ''' out, then writes the resulting total into the first non-retroactive abono row of type 1.
    ''' Example: ValorProcessar 1000 and TotalP 300 give 700. Adding 50 of Total_Retroactivos gives
    ''' 750. Subtracting 20 of _ValorAltPosicRemuneratoria gives 730.
    ''' </summary>
    Private Sub VerificaRubricaPrincipal(TotalP As Double)

        ' The base defaults to Vencimento_Base. If the illness service reports a nonzero
        ' alteration, the base becomes PVencBase minus that alteration instead.
        Dim PVencBaseAux As Double = DTO_VencBase.Vencimento_Base
        Dim _ValorDoencaAlterouVencimento = New InovarServices.Pessoal.VencimentosServiceNew().GetAlteracaoVencimentoValorDoenca(PKPessoal, AnoVencimento, MesVencimento, DTO_VencDoenca, _DtoDFunc, Nothing)
        If _ValorDoencaAlterouVencimento <> 0.00 Then
            PVencBaseAux = PVencBase - _ValorDoencaAlterouVencimento
        End If

        Dim ValorProcessar As Double = ServicoVencFaltas.CalculaValorProcessarVencBaseComFaltasDoenca(AnoVencimento, MesVencimento, DescontaSS, PVencBase, CInt(PHorario), PVencBaseAux, DTO_VencBase.Total_TipoFaltas, DTO_VencBase.Total_Retroactivos, DTO_VencDoenca, DTO_VencBase, LAbonos, True)

        DTO_VencBase.Valor_Processar = ValorProcessar - TotalP

        ' In multi-currency schools, a true result from the check restores the value from before
        ' the subtraction, so TotalP is not deducted.
        If UserHelper.EscolaMultiMoeda AndAlso New InovarServices.Pessoal.VencimentosServiceNew2().CheckParentalidadeDoenca_MultiMoeda(DTOVencParent, DTO_VencBase, Nothing) Then
            DTO_VencBase.Valor_Processar = ValorProcessar
        End If

        ' A subsidy larger than the processed value would go negative, so it is clamped at 0.
        If DTO_VencBase.Valor_Processar < 0 Then
            DTO_VencBase.Valor_Processar = 0
        End If

        Dim ValorTotal As Double = UtilService.Arredonda(DTO_VencBase.Valor_Processar + DTO_VencBase.Total_Retroactivos, 2)

        If Not DTO_VencBase.Tabela_Retroactivos Is Nothing Then
            Dim SomaRet As Double = 0
            ' Retroactive rows that carry a remuneration position change are taken out of the
            ' total.
            For Each RetA In DTO_VencBase.Tabela_Retroactivos.Where(Function(x) x._ValorAltPosicRemuneratoria <> 0)
                SomaRet += RetA._ValorAltPosicRemuneratoria
            Next
            If SomaRet <> 0 Then
                ValorTotal = UtilService.Arredonda(ValorTotal - SomaRet, 2)
            End If
        End If

        ' Only the first matching row is updated; Exit Sub skips any later type-1 rows.
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DG_Abonos.Rows
            Dim DTO As DALDTOs.DTOVencimentoAbono = Row.Tag
            If DTO.Tipo_Abono = 1 And DTO.Abono_Retroactivo = False Then
                DTO.Valor_Abono = ValorTotal
                Row.Cells(3).Value = ValorTotal
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Row 0 means no start month, and rows 1 to 12 hold month names. The selection is cleared so
    ''' that nothing shows until PopulateForm sets Mes_Inicio.
    ''' </summary>
    Private Sub PreencheComboMeses()
        Dim Dt As New DataTable
        Dt.Columns.Add("ID", GetType(Integer))
        Dt.Columns.Add("Valor", GetType(String))
        Dt.AcceptChanges()
        Dt.Rows.Add(0, "Não Aplicável")
        For x As Integer = 1 To 12
            Dt.Rows.Add(x, DaNomeMes(x, False))
        Next
        Dt.AcceptChanges()
        FillCombo(cmbMesInicioCalculo, Dt, "Valor", "ID")
        cmbMesInicioCalculo.SelectedItem = Nothing
    End Sub

    Private Sub PreencheGridMeses()
        DGValorPorMes.Clear()
        ' The snapshot is only rebuilt on the first load. A reload from RefrescaMeses keeps the
        ' original months, so closing without saving still restores them.
        If Inicio Then DTOParentMesesInicial.Clear()

        For Each DTO As InovarServices.DALDTOs.DTOParentalidadeMeses In DTOVencParent.Parentalidade_Meses
            DGValorPorMes.Rows.Add(DTO.Nome_Mes, DTO.Valor_Mes)
            ' The row Tag is the live DTO from Parentalidade_Meses, so edits through the row
            ' change DTOVencParent directly.
            DGValorPorMes.LastRow.Tag = DTO

            If Inicio Then DTOParentMesesInicial.Add(New InovarServices.DALDTOs.DTOParentalidadeMeses(DTO.PK_ParentalidadeMes, DTO.FK_VencimentoParentalidade, DTO.Numero_Mes, DTO.Nome_Mes, DTO.FK_VencimentoMes, DTO.Valor_Mes))
        Next
    End Sub

    Private Sub PreencheGridDias()
        DGValorPorDia.Clear()
        Dim SomaDias As Int32 = 0
        Dim SomaValorIliquido As Double = 0
        ' Rows are shown by descending Taxa_Subsidio, so grid order may differ from list order.
        ' Edits find their DTO through the row Tag, not through position.
        For Each DTO As InovarServices.DALDTOs.DTOParentalidadeDias In DTOVencParent.Parentalidade_Dias.OrderByDescending(Function(x) x.Taxa_Subsidio)
            SomaDias += DTO.Numero_Dias
            SomaValorIliquido += DTO.Valor_Iliquido

            ' A rate of 0.5 is shown as "50%".
            Dim TxSubsidio As String = (DTO.Taxa_Subsidio * 100) & "%"

            DGValorPorDia.Rows.Add(DTO.Numero_Dias, DTO.Valor_Bruto, TxSubsidio, DTO.Valor_Iliquido)
            DGValorPorDia.LastRow.Tag = DTO

            DTOParentDiasInicial.Add(New InovarServices.DALDTOs.DTOParentalidadeDias(DTO.PK_ParentalidadeDias, DTO.FK_VencimentoParentalidade, DTO.Tipo_Subsidio, DTO.Numero_Dias, DTO.Valor_Bruto, DTO.Valor_Vencimento, DTO.Taxa_Subsidio, DTO.Valor_Iliquido))
        Next
        If UserHelper.EscolaMultiMoeda Then
            dgtValorLiquido.Width = 80
        End If
        ' Replaces the Total_Dias value that PopulateForm wrote just before with the sum of the
        ' rows. The money total is left as stored.
        txtTotalDias.Text = SomaDias
    End Sub

    ''' <summary>
    ''' Entry point. The properties must already be set. Inicio stays true until the end, so setting
    ''' the combo's SelectedValue here does not trigger a month reload.
    ''' </summary>
    Public Sub PopulateForm(DtoDFunc As DALDTOs.DTOVencimentosDadosFunc, Docente As Boolean, FFVencimento As Integer)
        Me.Cursor = Cursors.WaitCursor
        _GravouDados = False
        _DtoDFunc = DtoDFunc
        _Docente = Docente
        _FFVencimento = FFVencimento
        Inicio = True
        _DtoProgC = New InovarServices.Pessoal.ProgressaoCarreiraService().GetFuncionarioProgressaoParaVencimento(PKPessoal, AnoVencimento, MesVencimento, _DtoDFunc)
        txtValorTotalMes.Validator = PositiveAndNegativeDecimal_V2()
        txtTotalValorLiquido.Validator = PositiveAndNegativeDecimal_V2()
        txtRetroactivosCorrenteAno.Validator = PositiveAndNegativeDecimal_V2()
        txtTotalRetroactivosAnosAnteriores.Validator = PositiveAndNegativeDecimal_V2()
        PreencheComboMeses()

        ' With no DTOVencParent, the fields and grids stay empty and the month snapshot stays
        ' empty.
        If Not DTOVencParent Is Nothing Then
            cmbMesInicioCalculo.SelectedValue = DTOVencParent.Mes_Inicio
            txtValorTotalMes.Text = FormatarTexto2CasaDecimais(DTOVencParent.ValorTotal_Meses)
            txtValorProcessar.Text = FormatarTexto2CasaDecimais(DTOVencParent.Valor_Subsidio)
            txtTotalDias.Text = DTOVencParent.Total_Dias
            txtTotalValorLiquido.Text = FormatarTexto2CasaDecimais(DTOVencParent.Total_ValorIliquido)
            txtRetroactivosCorrenteAno.Text = FormatarTexto2CasaDecimais(DTOVencParent.Retroactivo_Ano)
            txtTotalRetroactivosAnosAnteriores.Text = FormatarTexto2CasaDecimais(DTOVencParent.Retroactivo_AnosAnteriores)

            PreencheGridMeses()
            PreencheGridDias()
        End If

        If UserHelper.EscolaMultiMoeda Then
            Me.Text = " DOENÇA/PARENTALIDADE"
        End If

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Makes the form read-only. Only CmdGravar_Click writes back, so hiding it leaves the caller's
    ''' data unchanged apart from the restore on close.
    ''' </summary>
    Public Sub BloqueiaDados()
        JanelaBloqueada = True
        txtValorTotalMes.Enabled = False
        txtRetroactivosCorrenteAno.Enabled = False
        txtTotalRetroactivosAnosAnteriores.Enabled = False
        CmdGravar.Visible = False
    End Sub

    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        Dim ValorTotal As Double = 0
        Dim TemRetroactivos As Boolean = False
        Dim ValorRetroactivos As Double = 0

        Dim MesIni As Integer = 0
        ' No selection is stored as 0, the same as "Não Aplicável".
        If Not cmbMesInicioCalculo.SelectedItem Is Nothing Then
            MesIni = CInt(cmbMesInicioCalculo.SelectedValue)
        End If
        DTOVencParent.Mes_Inicio = MesIni

        ' Each text box is copied only when numeric. Otherwise the DTO keeps its previous value.
        If IsNumeric(txtValorTotalMes.Text) Then
            DTOVencParent.ValorTotal_Meses = CDbl(txtValorTotalMes.Text)
        End If

        If IsNumeric(txtValorProcessar.Text) Then
            DTOVencParent.Valor_Subsidio = CDbl(txtValorProcessar.Text)
        End If

        If IsNumeric(txtTotalDias.Text) Then
            DTOVencParent.Total_Dias = CInt(txtTotalDias.Text)
        End If

        If IsNumeric(txtTotalValorLiquido.Text) Then
            DTOVencParent.Total_ValorIliquido = CDbl(txtTotalValorLiquido.Text)
        End If

        If IsNumeric(txtRetroactivosCorrenteAno.Text) Then
            DTOVencParent.Retroactivo_Ano = CDbl(txtRetroactivosCorrenteAno.Text)
        End If

        If IsNumeric(txtTotalRetroactivosAnosAnteriores.Text) Then
            DTOVencParent.Retroactivo_AnosAnteriores = CDbl(txtTotalRetroactivosAnosAnteriores.Text)
        End If

        ' The amount sent to the caller is the liquid total plus current-year retroactives.
        ' Previous-years retroactives travel separately and count as present only when above zero.
        ValorTotal = UtilService.Arredonda(DTOVencParent.Total_ValorIliquido + DTOVencParent.Retroactivo_Ano, 2)
        ValorRetroactivos = DTOVencParent.Retroactivo_AnosAnteriores
        TemRetroactivos = ValorRetroactivos > 0

        Dim SubParentalidade As Double = 0
        ' Sums Valor_Vencimento over all day rows except those with Tipo_Subsidio 555. The sum is
        ' deducted from the principal rubric.
        For Each DTO As InovarServices.DALDTOs.DTOParentalidadeDias In DTOVencParent.Parentalidade_Dias
            If DTO.Tipo_Subsidio <> 555 Then
                SubParentalidade += DTO.Valor_Vencimento
            End If
        Next
        VerificaRubricaPrincipal(SubParentalidade)

        ' Must be set before Close, because Close fires the handler that would otherwise restore
        ' the snapshots.
        _GravouDados = True
        Me.Close()
        Me.Dispose()

        RaiseEvent AlterouDados(ValorTotal, TemRetroactivos, ValorRetroactivos, 0, 0)
    End Sub

    ''' <summary>
    ''' Opens the day editor for the selected row. Its AlterouDados comes back to AlterouValorDias,
    ''' which relies on CurrentRow still being this row after the modal dialog closes.
    ''' </summary>
    Private Sub DGValorPorDia_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGValorPorDia.CellDoubleClick
        If Not DGValorPorDia.CurrentRow Is Nothing Then
            Dim Val As Double = 0
            If IsNumeric(txtValorProcessar.Text) Then
                Val = CDbl(txtValorProcessar.Text)
            End If

            Dim DTO As InovarServices.DALDTOs.DTOParentalidadeDias = DGValorPorDia.CurrentRow.Tag

            Dim form As New JValorDiasParentalidade
            ' Example: PVencBase 1500 with a progression change of 100 passes 1400.
            Dim PVenBaseAux As Double = PVencBase
            If Not _DtoProgC Is Nothing Then
                PVenBaseAux = UtilService.Arredonda(PVencBase - _DtoProgC._ValorAlteracaoParaVencimento, 2)
            End If
            form.PVencBase = PVenBaseAux
            form.NumDias = DTO.Numero_Dias
            form.ValorBruto = DTO.Valor_Bruto
            form.TipoTaxa = DTO.Tipo_Subsidio
            form.ValorTaxa = DTO.Taxa_Subsidio
            form.ValorIliquido = DTO.Valor_Iliquido
            form.ValorVencimento = DTO.Valor_Vencimento
            form.ValorSubsidio = Val
            form.DTOFaltas = DTOVencParent.Lista_Faltas
            AddHandler form.AlterouDados, AddressOf AlterouValorDias
            form.PopulateForm()

            If JanelaBloqueada Then
                form.BloqueiaDados()
            End If
            form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Sums the month DTOs (not the grid cells) into the total box, then cascades to
    ''' AlterouTotalMeses so the day rows follow the new total.
    ''' </summary>
    Private Sub CalculaTotalMeses()
        Dim ValorTotal As Double = 0
        For Each DTO As InovarServices.DALDTOs.DTOParentalidadeMeses In DTOVencParent.Parentalidade_Meses
            ValorTotal += DTO.Valor_Mes
        Next
        txtValorTotalMes.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(ValorTotal, 2))
        AlterouTotalMeses()
        txtValorTotalMes.Focus()
    End Sub

    ''' <summary>
    ''' Recomputes day count and liquid total from the DTO list. It is called after a single day row
    ''' changes.
    ''' </summary>
    Private Sub CalculaTotalDias()
        Dim ValorTotal As Double = 0
        Dim SomaDias As Int32 = 0
        For Each DTO As InovarServices.DALDTOs.DTOParentalidadeDias In DTOVencParent.Parentalidade_Dias
            SomaDias += DTO.Numero_Dias
            ValorTotal += DTO.Valor_Iliquido
        Next
        txtTotalDias.Text = SomaDias
        txtTotalValorLiquido.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(ValorTotal, 2))
    End Sub

    ''' <summary>
    ''' Derives the daily value as the month total divided by 180, for example 5400 gives 30.00. A
    ''' non-numeric total counts as 0. Every day row is then recalculated with that daily value.
    ''' </summary>
    Private Sub AlterouTotalMeses()
        Dim Valor As Double = 0
        Dim ValorPAUX As Double = 0
        Dim ValorT As Double = 0

        If IsNumeric(txtValorTotalMes.Text) Then
            Valor = CDbl(txtValorTotalMes.Text)
        End If

        ValorPAUX = UtilService.Arredonda(Valor / 180, 2)
        txtValorProcessar.Text = FormatarTexto2CasaDecimais(ValorPAUX)
        Dim PVenBaseAux As Double = PVencBase
        If Not _DtoProgC Is Nothing Then
            PVenBaseAux = UtilService.Arredonda(PVencBase - _DtoProgC._ValorAlteracaoParaVencimento, 2)
        End If
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGValorPorDia.Rows
            Dim DTO As InovarServices.DALDTOs.DTOParentalidadeDias = Row.Tag
            ' The service returns a new DTO, but only its values are copied onto the existing one.
            ' This keeps the same object in Parentalidade_Dias and in the row Tag.
            Dim DTOAUX As InovarServices.DALDTOs.DTOParentalidadeDias = ServicoUtilVenc.CalculaValorLinhaFaltasParentalidade(DTO.PK_ParentalidadeDias, DTO.FK_VencimentoParentalidade, DTO.Tipo_Subsidio, DTO.Numero_Dias, ValorPAUX, DTO.Taxa_Subsidio, PVenBaseAux)

            DTO.Numero_Dias = DTOAUX.Numero_Dias
            DTO.Valor_Bruto = DTOAUX.Valor_Bruto
            DTO.Valor_Iliquido = DTOAUX.Valor_Iliquido
            DTO.Valor_Vencimento = DTOAUX.Valor_Vencimento
            Row.Cells(1).Value = DTO.Valor_Bruto
            Row.Cells(3).Value = DTO.Valor_Iliquido
            Row.Tag = DTO
            ValorT += DTO.Valor_Iliquido
        Next
        ' The day count box is not recomputed here, only the liquid total.
        txtTotalValorLiquido.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(ValorT, 2))
    End Sub

    Private Sub DGValorPorMes_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGValorPorMes.CellDoubleClick
        ' A locked form never opens the month editor.
        If DGValorPorMes.CurrentRow Is Nothing Or JanelaBloqueada Then
            Exit Sub
        End If

        Dim DTO As InovarServices.DALDTOs.DTOParentalidadeMeses = DGValorPorMes.CurrentRow.Tag

        Dim form As New JValorMesParentalidade With {.NumeroMes = DTO.Numero_Mes, .Nome_Mes = DTO.Nome_Mes, .ValorMes = DTO.Valor_Mes}
        AddHandler form.AlterouDados, AddressOf AlterouValorMes
        ' The backing fields hold the same values as the AnoVencimento, MesVencimento and
        ' PKPessoal properties.
        form.PopulateForm(_AnoVencimento, _MesVencimento, _FFVencimento, _PKPessoal)
        form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the edited value into the row that was current when the dialog opened. The Mes
    ''' argument is not used to find the row.
    ''' </summary>
    Private Sub AlterouValorMes(Mes As Integer, Valor As Double)
        Dim Row As Gizmox.WebGUI.Forms.DataGridViewRow = DGValorPorMes.CurrentRow
        Dim DTO As InovarServices.DALDTOs.DTOParentalidadeMeses = Row.Tag

        DTO.Valor_Mes = Valor
        Row.Cells(dgtValorPorMes.Name).Value = Valor
        Row.Tag = DTO

        CalculaTotalMeses()
    End Sub

    ''' <summary>
    ''' Copies the dialog's results into the current row's DTO and its cells 0, 1 and 3 (column 2
    ''' holds the rate), then refreshes the day totals.
    ''' </summary>
    Private Sub AlterouValorDias(Dias As Int32, ValorBruto As Double, ValorVencimento As Double, ValorIliquido As Double)
        Dim Row As Gizmox.WebGUI.Forms.DataGridViewRow = DGValorPorDia.CurrentRow
        Dim DTO As InovarServices.DALDTOs.DTOParentalidadeDias = Row.Tag

        DTO.Numero_Dias = Dias
        DTO.Valor_Bruto = ValorBruto
        DTO.Valor_Vencimento = ValorVencimento
        DTO.Valor_Iliquido = ValorIliquido
        Row.Cells(0).Value = Dias
        Row.Cells(1).Value = ValorBruto
        Row.Cells(3).Value = ValorIliquido
        Row.Tag = DTO

        CalculaTotalDias()
    End Sub

    Private Sub cmbMesInicioCalculo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMesInicioCalculo.SelectedValueChanged
        ' Ignores a cleared selection and the values set during PopulateForm.
        If cmbMesInicioCalculo.SelectedItem Is Nothing Or Inicio Then
            Exit Sub
        End If

        RefrescaMeses(cmbMesInicioCalculo.SelectedValue)
    End Sub

    ''' <summary>
    ''' Month 0 empties the month list, which makes the total 0 and recomputes every day row with a
    ''' zero daily value. Other months load a fresh list from the service. Either way the list
    ''' object is replaced, and the snapshot is not touched.
    ''' </summary>
    Private Sub RefrescaMeses(Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        If Mes = 0 Then
            DTOVencParent.Parentalidade_Meses = New List(Of DALDTOs.DTOParentalidadeMeses)
        Else
            DTOVencParent.Parentalidade_Meses = ServicoUtilVenc.DaListaMesesValores_Parentalidade(PKPessoal, DTOVencParent.PK_VencimentoParentalidade, MesVencimento, Mes, AnoVencimento)
        End If

        PreencheGridMeses()
        CalculaTotalMeses()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub JParentalidade_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Without a save, the snapshot lists replace the edited ones, so the caller's DTO gets
        ' back its first-loaded values.
        If Not _GravouDados AndAlso Not DTOVencParent Is Nothing Then
            DTOVencParent.Parentalidade_Dias = DTOParentDiasInicial
            DTOVencParent.Parentalidade_Meses = DTOParentMesesInicial
        End If
    End Sub

End Class
