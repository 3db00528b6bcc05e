Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' The Vencimentos menu's Guias tab: the deduction slips of a month and funding source. A slip is
''' added or edited in JGuias, the month's slips are made at once in JGuiasAutomaticas, and a slip
''' is found by number (to delete or move it) in JProcurarGuias; the chosen month goes to the
''' slips' report (PE036).
''' </summary>
Public Class MenuGuias
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' cmbAno, cmbMes and cmbFF together choose the slips listed, and PreencheGuias runs only when
    ''' all three have a selection, reading each SelectedValue as an Integer.
    ''' </summary>
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbFF As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents DGGuias As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents btNovaGuia As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btGuiasAutomaticas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btProcurarGuias As Gizmox.WebGUI.Forms.Button

    Private ServicoUtilVenc As New UtilVencimentosService
    Private ServicoFolha As New UtilVencimentosFolhas
    ''' <summary>
    ''' Holds the result of the last PreencheGuias. AbreGuia passes it to JGuias as listaGuias, so
    ''' it matches the grid only after the most recent refill.
    ''' </summary>
    Private ListaGuias As New List(Of DTOGuiaDescontoVencimento)
    ''' <summary>
    ''' True while code is filling or selecting the combos, so the SelectedValueChanged handlers
    ''' skip their reloads. It starts True, so changes made before PopulateForm finishes are
    ''' ignored.
    ''' </summary>
    Private Inicio As Boolean = True

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Guias"
        End Get
    End Property

    Public Sub New()
        ' All header controls share the row y = 10. Labels sit at y + 2 and buttons at y - 2 so
        ' they line up with the 21-pixel combos.
        Dim y = 10
        ' Each anonymous object pairs a label text with its X position. For example, "Mês" at X
        ' 150 sits just left of cmbMes at X 190.
        For Each c In {New With {.T = "Ano", .X = 10}, New With {.T = "Mês", .X = 150}, New With {.T = "FF", .X = 360}}
            Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = c.T, .Location = New Point(c.X, y + 2), .Size = New Size(35, 23)})
        Next
        cmbAno = New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(50, y), .Size = New Size(80, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        cmbMes = New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(190, y), .Size = New Size(150, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        cmbFF = New Gizmox.WebGUI.Forms.ComboBox With {.Location = New Point(400, y), .Size = New Size(80, 21), .DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList}
        btNovaGuia = New Gizmox.WebGUI.Forms.Button With {.Text = "Nova Guia", .Location = New Point(500, y - 2), .Size = New Size(100, 24)}
        btGuiasAutomaticas = New Gizmox.WebGUI.Forms.Button With {.Text = "Guias Automáticas", .Location = New Point(605, y - 2), .Size = New Size(130, 24)}
        btProcurarGuias = New Gizmox.WebGUI.Forms.Button With {.Text = "Procurar Guia", .Location = New Point(740, y - 2), .Size = New Size(110, 24)}
        ' The grid is read-only. A slip is changed by double-clicking its row, which opens JGuias
        ' with the DTO kept in that row's Tag.
        DGGuias = New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(10, 42), .Size = New Size(960, 300), .AllowUserToAddRows = False, .RowHeadersVisible = False, .ReadOnly = True,
                                                             .Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom}
        ' The column names also serve as headers. Their order must match the argument order of
        ' Rows.Add in PreencheGuias.
        For Each c In {"Nº Guia", "Data", "Desconto", "Descrição", "Valor", "Pagamento"}
            DGGuias.Columns.Add(c, c)
        Next
        Controls.AddRange(New System.Windows.Forms.Control() {cmbAno, cmbMes, cmbFF, btNovaGuia, btGuiasAutomaticas, btProcurarGuias, DGGuias})
    End Sub

    ''' <summary>Offers the payroll years, the months and the funding sources, and lists the active month's slips on FF 111.</summary>
    Public Sub PopulateForm()
        ' Raised before the combos are filled, so FillCombo and the SelectedValue assignments
        ' below don't start cmbAnoMes_SelectedValueChanged and rebuild cmbFF and the list several
        ' times.
        Inicio = True
        Dim dtAnos As New DataTable
        dtAnos.Columns.Add("ID", GetType(Integer)) : dtAnos.Columns.Add("Valor", GetType(String))
        ' Each year from DaListaAnosParaFazerVencimento serves as both the ID and the displayed
        ' text.
        For Each a In ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola) : dtAnos.Rows.Add(a, a) : Next
        Gui.FillCombo(cmbAno, dtAnos, "Valor", "ID")
        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer)) : dtMeses.Columns.Add("Valor", GetType(String))
        For m = 1 To 12 : dtMeses.Rows.Add(m, ServicoUtilVenc.DaNomeMesVencimento(m, False, False)) : Next
        Gui.FillCombo(cmbMes, dtMeses, "Valor", "ID")
        cmbAno.SelectedValue = UserHelper.VencimentosAnoActivo
        ' The active month goes through GetMesNormalDoMesAdicional so the value selected is
        ' compared against the month IDs 1 to 12 added above.
        cmbMes.SelectedValue = UtilVencimentosService.GetMesNormalDoMesAdicional(UserHelper.VencimentosMesActivo)
        ' cmbFF depends on both year and month, because GetFF_123 takes Mes. It is therefore built
        ' only after both are selected.
        PreencheComboFF()
        ' Cleared only once all three combos hold values, so the explicit PreencheGuias below is
        ' the only list load.
        Inicio = False
        PreencheGuias()
    End Sub

    Private Sub PreencheComboFF()
        ' With no year or month selected, cmbFF keeps whatever items it already had.
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim Ano = CInt(cmbAno.SelectedValue), Mes = CInt(cmbMes.SelectedValue)
        Dim dtFF As New DataTable
        dtFF.Columns.Add("ID", GetType(Integer)) : dtFF.Columns.Add("Valor", GetType(String))
        ' Three entries are added in this order: GetFF_111 for the year, GetFF_123 for the year
        ' and month, and GetFF242 for the year. Each value is both ID and text.
        For Each ff In {InovarServices.GLOBAL_.FFService.GetFF_111(Ano, ""), InovarServices.GLOBAL_.FFService.GetFF_123(Ano, Mes, ""), UtilVencimentosService.GetFF242(Ano)}
            dtFF.Rows.Add(ff, ff)
        Next
        Gui.FillCombo(cmbFF, dtFF, "Valor", "ID")
        ' The default is always the GetFF_111 value. Because cmbAnoMes_SelectedValueChanged calls
        ' this method, every change of year or month resets the FF choice to it.
        cmbFF.SelectedValue = CInt(InovarServices.GLOBAL_.FFService.GetFF_111(Ano, ""))
    End Sub

    ''' <summary>Lists the slips of the chosen month and funding source, and passes the month to the slips' report.</summary>
    Private Sub PreencheGuias()
        ' The grid is cleared before the guard, so an incomplete selection shows an empty grid
        ' rather than the previous month's slips.
        DGGuias.Rows.Clear()
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse cmbFF.SelectedItem Is Nothing Then Exit Sub
        ' The report's year and month are set only when all three combos have selections. The FF
        ' is not handed to ReportingHelper here.
        ReportingHelper.Reporting_MenuGuias_AnoSeleccionado = CInt(cmbAno.SelectedValue)
        ReportingHelper.Reporting_MenuGuias_MesSeleccionado = CInt(cmbMes.SelectedValue)
        ListaGuias = ServicoFolha.DaGuiasDescontosVencimentos(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), CInt(cmbFF.SelectedValue))
        For Each g In ListaGuias
            ' Only Valor is formatted, with FormatarTexto2CasaDecimais. The other fields are shown
            ' as the service returns them.
            Dim i = DGGuias.Rows.Add(g.Numero_Guia, g.Data_Guia, g.Abreviatura, g.Descricao_Guia, Utils.FormatarTexto2CasaDecimais(g.Valor_Guia), g.Data_Pagamento)
            DGGuias.Rows(i).Tag = g
        Next
    End Sub

    Private Sub cmbAnoMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged, cmbMes.SelectedValueChanged
        ' Ignores changes that code makes while Inicio is True, such as the selections set in
        ' PopulateForm.
        If Inicio Then Exit Sub
        ' Kept True while cmbFF is rebuilt, so cmbFF_SelectedValueChanged does not reload. A
        ' single PreencheGuias then runs with the new year, month and FF.
        Inicio = True
        PreencheComboFF()
        Inicio = False
        PreencheGuias()
    End Sub

    Private Sub cmbFF_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFF.SelectedValueChanged
        ' Uses the same guard, so FF changes made by PreencheComboFF do not reload the list.
        If Not Inicio Then PreencheGuias()
    End Sub

    Private Sub AbreGuia(Guia As DTOGuiaDescontoVencimento)
        ' JGuias needs an FF value. Without one, the slip is not opened and no message is shown.
        If cmbFF.SelectedItem Is Nothing Then Exit Sub
        ' The slip counts as new exactly when PK_GuiaDescontoVencimento is 0. The DTO built in
        ' btNovaGuia_Click sets only Numero_Guia, so it is new unless the key defaults otherwise.
        Dim J As New JGuias With {.AnoGuia = CInt(cmbAno.SelectedValue), .MesGuia = CInt(cmbMes.SelectedValue), .FonteFinanc = CInt(cmbFF.SelectedValue),
                                  .LinhaGuiaVencimento = Guia, .listaGuias = ListaGuias, .NovaGuia = (Guia.PK_GuiaDescontoVencimento = 0)}
        ' When JGuias raises GravouDados, GravouGuias refreshes this tab.
        AddHandler J.GravouDados, AddressOf GravouGuias
        ' JGuias receives the result of VerificaAnoMesBloqueado for the chosen school, year and
        ' month before it is shown.
        J.PopulateForm(ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue)))
        J.ShowDialog()
    End Sub

    Private Sub btNovaGuia_Click(sender As Object, e As EventArgs) Handles btNovaGuia.Click
        If cmbFF.SelectedItem Is Nothing Then Exit Sub
        ' The new slip's number comes from DaUltimoNumeroGuia, which looks up by school, year and
        ' FF. The month is not part of that lookup.
        AbreGuia(New DTOGuiaDescontoVencimento With {.Numero_Guia = ServicoFolha.DaUltimoNumeroGuia(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbFF.SelectedValue))})
    End Sub

    Private Sub DGGuias_CellDoubleClick(sender As Object, e As EventArgs) Handles DGGuias.CellDoubleClick
        ' The row's Tag is the DTO stored by PreencheGuias, so double-clicking any cell of a row
        ' opens that slip.
        If DGGuias.CurrentRow IsNot Nothing Then AbreGuia(DGGuias.CurrentRow.Tag)
    End Sub

    Private Sub btGuiasAutomaticas_Click(sender As Object, e As EventArgs) Handles btGuiasAutomaticas.Click
        ' No FF is required here, because JGuiasAutomaticas receives all three FF values at once
        ' through LFonteFinanc.
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing Then Exit Sub
        Dim J As New JGuiasAutomaticas With {.AnoGuia = CInt(cmbAno.SelectedValue), .MesGuia = CInt(cmbMes.SelectedValue), .nomeMes = cmbMes.Text}
        ' Uses the same three values in the same order as cmbFF in PreencheComboFF.
        J.LFonteFinanc = New List(Of Integer) From {InovarServices.GLOBAL_.FFService.GetFF_111(J.AnoGuia, ""), InovarServices.GLOBAL_.FFService.GetFF_123(J.AnoGuia, J.MesGuia, ""), UtilVencimentosService.GetFF242(J.AnoGuia)}
        AddHandler J.GravouDados, AddressOf GravouGuias
        J.PopulateForm()
        J.ShowDialog()
    End Sub

    Private Sub btProcurarGuias_Click(sender As Object, e As EventArgs) Handles btProcurarGuias.Click
        Dim J As New JProcurarGuias
        J.PopulateForm()
        J.ShowDialog()
        ' No GravouDados handler is attached to JProcurarGuias. This explicit PreencheGuias call
        ' refreshes the list instead.
        PreencheGuias()
    End Sub

    ''' <summary>
    ''' The Ano, Mes and FF passed by the event are not used. The refill reads the combos' current
    ''' selections.
    ''' </summary>
    Private Sub GravouGuias(Ano As Integer, Mes As Integer, FF As Integer)
        PreencheGuias()
    End Sub

End Class
