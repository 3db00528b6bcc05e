' Shows the payroll sheets for a year, month and funding source, and the discounts on each sheet.
' Three cascading combos drive the control. Each combo's Tag holds the last value it acted on, so
' a handler reloads only when the selection really changes. The Inicio flag mutes the handlers
' while PopulateForm fills the combos. Picking a funding source runs the service calculation,
' which fills the sheets grid and then the discounts grid for the selected sheet. Double-clicking
' a discount opens a detail dialog for that sheet and discount.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_


Public Class MenuDescontos
    Inherits UserControlBase

#Region "Variáveis Globais"
    Dim ServicoUtilVenc As New UtilVencimentosService()
    Dim ServicoFolhasVenc As New UtilVencimentosFolhas()
    ''' <summary>
    ''' While True, the three SelectedValueChanged handlers exit at once, so filling or resetting
    ''' combos does not start loads.
    ''' </summary>
    Dim Inicio As Boolean = True
    Dim AnoActivo As Integer = 0
    Dim MesActivo As Integer = 0
    ''' <summary>
    ''' Keeps the last calculated list so that each sheet row's Tag points to one of its items; the
    ''' double-click handler checks that it is not Nothing.
    ''' </summary>
    Dim FolhaVencDescontos As New List(Of DTOFolhaVencimentosDescontos)
#End Region

#Region "Métodos Dropdowns Vencimento"

    ''' <summary>
    ''' Each year is used as both ID and display text. The combo is left with no selection.
    ''' </summary>
    Public Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        Dim Lista = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For index = 0 To Lista.Count - 1
            dt.Rows.Add(Lista(index), Lista(index))
        Next
        dt.AcceptChanges()

        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        ' -1000 is a sentinel no real year matches, so the next real selection always counts as a
        ' change in cmbAno_SelectedValueChanged.
        cmbAno.Tag = -1000
    End Sub

    Public Sub PreencheComboMeses(Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        Dim Lista = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)
        ' The service returns a dictionary, so its key becomes the combo ID and its value the text
        ' shown.
        For Each k In Lista.Keys
            dt.Rows.Add(k, Lista(k))
        Next
        dt.AcceptChanges()

        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    Public Sub PreencheComboFonteFinanc()
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        ' The first funding source is computed from the selected year. It is then shown as its own
        ' string, so ID and text match, just like the fixed 242 entry.
        dt.Rows.Add(FFService.GetFF_111(cmbAno.SelectedValue, ""), CStr(FFService.GetFF_111(cmbAno.SelectedValue, "")))
        dt.Rows.Add(242, "242")
        dt.AcceptChanges()

        Gui.FillCombo(cmbFF, dt, "Valor", "ID")
        cmbFF.SelectedItem = Nothing
        cmbFF.Tag = -1000
    End Sub

#End Region

#Region "Métodos Tabelas"

    Private Sub CalculaTotalFolhas()
        Dim TotalValorIliquido As Double = 0.0
        Dim TotalTotalDescontos As Double = 0.0
        Dim TotalValorLiquido As Double = 0.0

        ' Totals come from the DTO kept in each row's Tag, not from the cell text.
        For Each linha As DataGridViewRow In DGFolhaVencimentos.Rows
            Dim VIliq = CType(linha.Tag, DTOFolhaVencimentosDescontos)
            TotalValorIliquido += VIliq.Valor_Iliquido
            TotalTotalDescontos += VIliq.Total_Descontos
            TotalValorLiquido += VIliq.Valor_Liquido
        Next

        ' Each total is rounded to two decimals by UtilService.Arredonda before display.
        txtTotalIliquido.Text = UtilService.Arredonda(TotalValorIliquido, 2)
        txtTotalDescontos.Text = UtilService.Arredonda(TotalTotalDescontos, 2)
        txtTotalLiquido.Text = UtilService.Arredonda(TotalValorLiquido, 2)
    End Sub

    Private Sub CalculaTotalDescontos()
        Dim TotalValor As Double = 0.0

        For Each linha As DataGridViewRow In DGDescricaoTipoDesconto.Rows
            Dim Desc = CType(linha.Tag, DTODescontos)
            TotalValor += Desc.Valor_Descontar
        Next

        txtTOTAL.Text = UtilService.Arredonda(TotalValor, 2)
    End Sub

    Private Sub PreencheFolhaVencimentos(Ano As Integer, Mes As Integer, FF As Integer)
        Cursor = Cursors.WaitCursor

        ' The result replaces FolhaVencDescontos and also feeds the grid. The double-click handler
        ' later needs both views to agree.
        FolhaVencDescontos = ServicoFolhasVenc.CalculaFolhasVencimentosDescontos(UserHelper.IDDaEscola, Ano, Mes, FF, UserHelper.EscolaEscolaContinente, False, UserHelper.TratarNumDiasSSHorIncompletos, Nothing, UserHelper.EscolaNIFEscola)

        DGFolhaVencimentos.Clear()
        ' The discounts grid is cleared here as well. With no sheets returned it stays empty, and
        ' the totals below come out as zero.
        DGDescricaoTipoDesconto.Clear()

        For Each Folha In FolhaVencDescontos
            DGFolhaVencimentos.Rows.Add(Folha.Descricao_Folha, Folha.Numero_Folha, Folha.Valor_Iliquido, Folha.Total_Descontos, Folha.Valor_Liquido, Folha.Data_Pagamento)
            ' The DTO goes in the row's Tag, so clicks and totals can reach the full object after
            ' the grid is sorted or edited.
            DGFolhaVencimentos.LastRow.Tag = Folha
        Next
        If DGFolhaVencimentos.Rows.Count > 0 Then
            ' Setting CurrentCell to the first row keeps CurrentRow in step with the discounts
            ' shown. Without it, a double-click could send the wrong sheet.
            DGFolhaVencimentos.CurrentCell = DGFolhaVencimentos.Rows(0).Cells(0)
            DGFolhaVencimentos.CurrentRow.Selected = True

            Dim Vencimento = CType(DGFolhaVencimentos.Rows(0).Tag, DTOFolhaVencimentosDescontos)
            PreencheDescontosFolha(Vencimento.Descontos_Folha)
        End If
        CalculaTotalFolhas()

        Cursor = Cursors.Default
    End Sub

    Private Sub PreencheDescontosFolha(L As List(Of DTODescontos))
        Cursor = Cursors.WaitCursor

        DGDescricaoTipoDesconto.Clear()

        For Each Desc In L
            DGDescricaoTipoDesconto.Rows.Add(Desc.Abreviatura, Desc.Valor_Descontar)
            Dim LastRow = DGDescricaoTipoDesconto.LastRow
            LastRow.Tag = Desc
            LastRow.Cells(0).ToolTipText = Desc.Desconto
        Next
        ' Rows are sorted by abbreviation once they are added. The total still reads each row's
        ' Tag, so the order does not change it.
        DGDescricaoTipoDesconto.Sort(DGDescricaoTipoDesconto.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        CalculaTotalDescontos()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Zeroes the total boxes by hand, because the Calcula methods only run after a load.
    ''' </summary>
    Private Sub LimpaRegistos()
        DGFolhaVencimentos.Clear()
        DGDescricaoTipoDesconto.Clear()

        txtTotalIliquido.Text = "0"
        txtTotalDescontos.Text = "0"
        txtTotalLiquido.Text = "0"
        txtTOTAL.Text = "0"
    End Sub

#End Region

#Region "Métodos Initialize Formulário"

    ''' <summary>
    ''' The combos are filled while Inicio is True, so no handler runs yet. Once Inicio is False,
    ''' setting year, month and funding source in that order fires each handler in cascade. Year
    ''' fills months and resets funding source. Month resets funding source's Tag. Funding source
    ''' then loads the sheets for the active period.
    ''' </summary>
    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        Inicio = True
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)

        LimpaRegistos()
        PreencheComboAnos()
        PreencheComboFonteFinanc()
        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        cmbMes.SelectedValue = MesActivo
        cmbFF.SelectedValue = FFService.GetFF_111(AnoActivo, "")

        Cursor = Cursors.Default
    End Sub

#End Region

#Region "Metodos Botões e Controlos"

    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If (Inicio Or cmbAno.SelectedItem Is Nothing) Then Exit Sub

        ' The Tag holds the last year acted on. Picking the same year again does nothing.
        If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
            LimpaRegistos()
            cmbAno.Tag = cmbAno.SelectedValue
            ' Dependent selections are cleared before their lists are refilled, so a stale month
            ' or funding source cannot trigger a load for the new year.
            cmbMes.SelectedItem = Nothing
            cmbFF.SelectedItem = Nothing
            PreencheComboMeses(cmbAno.SelectedValue)
            PreencheComboFonteFinanc()

            Inicio = False
        End If
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If (Inicio Or cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing) Then Exit Sub

        If CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
            LimpaRegistos()
            cmbMes.Tag = cmbMes.SelectedValue
            cmbFF.SelectedItem = Nothing
            ' -2000 forces the next funding-source pick to reload. This matters even if the value
            ' equals the previous one, because the funding-source list is not refilled when only
            ' the month changes.
            cmbFF.Tag = -2000
        End If
    End Sub

    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        If (Inicio Or cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or cmbFF.SelectedItem Is Nothing) Then Exit Sub

        ' The sheets are recalculated only when all three combos have a value and the funding
        ' source differs from the last one loaded.
        If CInt(cmbFF.Tag) <> CInt(cmbFF.SelectedValue) Then
            LimpaRegistos()
            cmbFF.Tag = cmbFF.SelectedValue
            PreencheFolhaVencimentos(cmbAno.SelectedValue, cmbMes.SelectedValue, cmbFF.SelectedValue)
        End If
    End Sub

    Private Sub DGFolhaVencimentos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFolhaVencimentos.CellClick
        ' A RowIndex of -1 is a header click and is ignored. The discounts come from the current
        ' row's DTO.
        If e.RowIndex <> -1 Then
            If DGFolhaVencimentos.CurrentRow IsNot Nothing Then
                Dim Vencimento = CType(DGFolhaVencimentos.CurrentRow.Tag, DTOFolhaVencimentosDescontos)
                PreencheDescontosFolha(Vencimento.Descontos_Folha)
            End If
        End If
    End Sub

    Private Sub DGDescricaoTipoDesconto_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGDescricaoTipoDesconto.CellDoubleClick
        If DGFolhaVencimentos.CurrentRow Is Nothing OrElse DGDescricaoTipoDesconto.CurrentRow Is Nothing Then Exit Sub
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Or cmbFF.SelectedItem Is Nothing Or FolhaVencDescontos Is Nothing Then Exit Sub

        Dim Vencimento = CType(DGFolhaVencimentos.CurrentRow.Tag, DTOFolhaVencimentosDescontos)
        Dim Desconto = CType(DGDescricaoTipoDesconto.CurrentRow.Tag, DTODescontos)
        ' The dialog gets the period and funding source from the combos, plus the selected sheet's
        ' link ID and discount. It is filled before it is shown modally.
        Dim frm As New JRelDescontos With {.anoVenc = cmbAno.SelectedValue, .mesVenc = cmbMes.SelectedValue, .ffVenc = cmbFF.SelectedValue, .idVinculo = Vencimento.FK_Vinculo, .idDesconto = Desconto.PK_Desconto, .nomeDesconto = Desconto.Abreviatura}
        frm.PopulateForm()
        frm.ShowDialog()
    End Sub

#End Region

End Class
