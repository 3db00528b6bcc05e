' Shows the per-person values of one payroll item for the year, month and funding source set in
' the hidden properties, with optional filters by code and by type. The caller sets those
' properties and then calls PopulateForm, which loads ListaValores once, builds both filter combos
' from it and fills the grid. A combo change only re-filters that cached list through
' PreencheTabela, and the Excel button exports whatever rows the grid holds at that moment.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports System.ComponentModel
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Public Class JRelFuncFolhasEntidade
    Inherits FormBase
    Dim ServicoFolhas As New UtilVencimentosFolhas()
    ''' <summary>
    ''' Cache that PopulateForm fills and both the combo builder and PreencheTabela read; filtering
    ''' never reloads it.
    ''' </summary>
    Dim ListaValores As New List(Of DTOVencimentoAbono)
    ''' <summary>
    ''' Starts True, so combo events fired before or during PopulateForm are ignored, including
    ''' those caused by FillCombo rebuilding the lists.
    ''' </summary>
    Dim Inicio As Boolean = True

    ''' <summary>
    ''' These properties are hidden from the designer and must be set before PopulateForm, which
    ''' reads all of them.
    ''' </summary>
    <Browsable(False)>
    Public Property anoVenc() As Integer
    <Browsable(False)>
    Public Property mesVenc() As Integer
    <Browsable(False)>
    Public Property ffVenc() As Integer
    <Browsable(False)>
    Public Property idVinculo() As Integer
    <Browsable(False)>
    Public Property idRubrica() As Integer
    <Browsable(False)>
    Public Property nomeRubrica() As String
    <Browsable(False)>
    Public Property siglaRubrica() As String
    <Browsable(False)>
    Public Property entidadeADSE() As Boolean
    <Browsable(False)>
    Public Property entidadeCGA() As Boolean
    <Browsable(False)>
    Public Property entidadeSS() As Boolean


    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        ' With anoVenc 2023 and ffVenc 2, the title ends in "- 2023 - FF 2)", with the month name
        ' from DaNomeMes in front.
        Me.Text = "RUBRICA " + UCase(siglaRubrica) + " (" + DaNomeMes(mesVenc, False) + " - " + CStr(anoVenc) + " - FF " + CStr(ffVenc) + ")"
        lblDescricaoRubrica.Text = nomeRubrica
        ' The code filter is shown only when entidadeSS is set, and in that case the value column
        ' is headed "Desconto".
        cmbTaxa.Visible = entidadeSS
        If entidadeSS Then
            DGFuncionarios.Columns(dgtValor.Name).HeaderText = "Desconto"
        End If
        ' The result is passed to the value query as its FFFechada flag.
        Dim FFFechada As Boolean = ServicoFolhas.VerificaFolhaVencimentosUnicaAnoMes(UserHelper.IDDaEscola, anoVenc, mesVenc)

        ListaValores = ServicoFolhas.GetValoresAbonosFolhaVencimentosComFuncionarios(UserHelper.IDDaEscola, anoVenc, mesVenc, ffVenc, idVinculo, FFFechada, idRubrica, entidadeADSE, entidadeCGA, entidadeSS, True, New String() {"00"}.ToList())

        PreencheComboTaxas_Actividade()

        PreencheTabela()

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds two tables, each starting with an empty ID labelled "&lt;Todas&gt;" and followed by
    ''' the distinct codes or types in first-seen order. PreencheTabela treats the empty ID as "no
    ''' filter".
    ''' </summary>
    Private Sub PreencheComboTaxas_Actividade()

        Dim TabelaCombo As New DataTable
        TabelaCombo.Columns.Add("ID", GetType(String))
        TabelaCombo.Columns.Add("Valor", GetType(String))
        TabelaCombo.AcceptChanges()
        TabelaCombo.Rows.Add("", "<Todas>")

        Dim TabelaCombo2 As New DataTable
        TabelaCombo2.Columns.Add("ID", GetType(String))
        TabelaCombo2.Columns.Add("Valor", GetType(String))
        TabelaCombo2.AcceptChanges()
        TabelaCombo2.Rows.Add("", "<Todas>")

        Dim TaxasSeg As New List(Of String)
        Dim Actim As New List(Of Integer)

        For Each item In ListaValores

            If Not TaxasSeg.Contains(item.Codigo_Abono) Then
                TabelaCombo.Rows.Add(item.Codigo_Abono, item.Codigo_Abono)
                TaxasSeg.Add(item.Codigo_Abono)
            End If
            If Not Actim.Contains(item.Tipo_Abono) Then
                TabelaCombo2.Rows.Add(item.Tipo_Abono, item.Tipo_Abono)
                Actim.Add(item.Tipo_Abono)
            End If
        Next

        ' Resets the last-applied value the handlers compare against, so the next real selection
        ' is not mistaken for the current one.
        cmbTaxa.Tag = "-1000"
        cmbAtividade.Tag = "-1000"
        FillCombo(cmbTaxa, TabelaCombo, "Valor", "ID")
        FillCombo(cmbAtividade, TabelaCombo2, "Valor", "ID")

    End Sub

    ''' <summary>
    ''' Applies both combo filters to the cached list, refills the grid, and writes the two totals,
    ''' each rounded to 2 places.
    ''' </summary>
    Private Sub PreencheTabela()
        DGFuncionarios.Clear()
        Dim Total As Double = 0
        Dim TotalEntidade As Double = 0
        Dim TaxaSeg As String = ""
        Dim Actim As String = ""

        If Not cmbTaxa.SelectedItem Is Nothing Then
            TaxaSeg = cmbTaxa.SelectedValue
        End If
        If Not cmbAtividade.SelectedItem Is Nothing Then
            Actim = cmbAtividade.SelectedValue
        End If


        For Each item In ListaValores

            ' An empty value means "<Todas>", so no rows are skipped.
            If TaxaSeg <> "" And item.Codigo_Abono <> TaxaSeg Then Continue For
            ' Tipo_Abono is compared as a string because the combo IDs are stored as strings.
            If Actim <> "" And CStr(item.Tipo_Abono) <> Actim Then Continue For

            Dim VencimentoEntidade As Double = item.Valor_Abono
            ' The entity value takes the sign of the pre-reduction value. For example, -50 with
            ' Valor_Abono 10 gives -10.
            If item.Valor_AntesReducaoSalarial < 0 Then
                VencimentoEntidade = -1 * VencimentoEntidade
            End If
            ' The totals add unrounded values; only the grid cell and the displayed totals are
            ' rounded.
            Total += item.Valor_AntesReducaoSalarial

            TotalEntidade += VencimentoEntidade

            DGFuncionarios.Rows.Add(item.Classificacao_Economica, item.Nome_Abono, item.Valor_AntesReducaoSalarial, Math.Round(VencimentoEntidade, 2))

        Next

        txtTotalTributavel.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(Total, 2))
        txtTotalEntidade.Text = FormatarTexto2CasaDecimais(UtilService.Arredonda(TotalEntidade, 2))

        ' Rows are sorted by name after every refill, so the on-screen order does not follow the
        ' list order.
        DGFuncionarios.Sort(DGFuncionarios.Columns(dgtNome.Name), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub cmbTaxa_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTaxa.SelectedValueChanged
        ' Tag holds the last applied value; if the selection has not changed, the table is not
        ' rebuilt.
        If Inicio Or cmbTaxa.SelectedItem Is Nothing Then Exit Sub
        If CStr(cmbTaxa.Tag) = CStr(cmbTaxa.SelectedValue) Then Exit Sub
        cmbTaxa.Tag() = cmbTaxa.SelectedValue
        PreencheTabela()
    End Sub

    Private Sub cmbAtividade_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAtividade.SelectedValueChanged
        If Inicio Or cmbAtividade.SelectedItem Is Nothing Then Exit Sub
        If CStr(cmbAtividade.Tag) = CStr(cmbAtividade.SelectedValue) Then Exit Sub
        cmbAtividade.Tag() = cmbAtividade.SelectedValue
        PreencheTabela()
    End Sub

    ''' <summary>
    ''' Reads the grid rather than ListaValores, so the export has the current filter and sort
    ''' order. Empty or unconvertible cells become 0 or "" through TryGetValue.
    ''' </summary>
    Private Sub btExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcel.Click

        Me.Cursor = Cursors.WaitCursor
        Dim u As New UtilService

        Dim myDT As New DataTable()

        myDT.Columns.Add("Processo", GetType(Int32))
        myDT.Columns.Add("Nome", GetType(String))

        myDT.Columns.Add("Vencimento", GetType(Double))
        myDT.Columns.Add("Entidade", GetType(Double))


        myDT.AcceptChanges()

        For Each fi As DataGridViewRow In Me.DGFuncionarios.Rows

            myDT.Rows.Add(u.TryGetValue(Of Int32)(fi.Cells(dgtNumeroProcesso.Name).Value, 0),
                          u.TryGetValue(Of String)(fi.Cells(dgtNome.Name).Value, ""),
                          u.TryGetValue(Of Double)(fi.Cells(dgtTributavel.Name).Value, 0),
                          u.TryGetValue(Of Double)(fi.Cells(dgtValor.Name).Value, 0)
                             )
        Next

        myDT.AcceptChanges()

        SendFile(ExportToNewByteArrayExcel(myDT), "DadosFiltrados.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class
