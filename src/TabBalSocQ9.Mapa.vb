' Builds a per-category summary for a chosen year and month for the current school, with paired
' male (_M) and female (_F) count columns per category. PopulateForm fetches the list into _Ldto,
' shows one grid row per item and writes each column's sum into a matching text box. The
' double-click handler and the Excel export both read back what PopulateForm stored: the first
' reads the row's Tag, the second reads _Ldto. PopulateForm must therefore run before either of
' them has data to work with.
Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL
Imports InovarDAL
Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices


Partial Public Class TabBalSocQ9
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Refreshes the whole view from the service for the given Ano and Mes. The school is always
    ''' UserHelper.IDDaEscola, so only the period comes from the caller.
    ''' </summary>
    Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
        Cursor = Cursors.WaitCursor

        ' Clearing first stops repeated calls from appending a second copy of the rows under the
        ' old ones.
        DGPessoal.Clear()

        ' The result replaces _Ldto, the same list the export handler later reads, so grid and
        ' export stay in step.
        _Ldto = sBalSoc.GetMapaQ_9(UserHelper.IDDaEscola, Ano, Mes)

        ' Every total starts at zero, so an empty result still writes 0 into every total box
        ' instead of leaving old values.
        Dim totalMorteMasculino As Integer = 0
        Dim totalMorteFeminino As Integer = 0
        Dim totalCaducidadeMasculino As Integer = 0
        Dim totalCaducidadeFeminino As Integer = 0
        Dim totalReformaMasculino As Integer = 0
        Dim totalReformaFeminino As Integer = 0
        Dim totalIdadeMasculino As Integer = 0
        Dim totalIdadeFeminino As Integer = 0
        Dim totalConclusaoMasculino As Integer = 0
        Dim totalConclusaoFeminino As Integer = 0
        Dim totalRevogacaoMasculino As Integer = 0
        Dim totalRevogacaoFeminino As Integer = 0
        Dim totalResolucaoMasculino As Integer = 0
        Dim totalResolucaoFeminino As Integer = 0
        Dim totalDenunciaMasculino As Integer = 0
        Dim totaldenunciaFeminino As Integer = 0
        Dim totalDespedimentoMasculino As Integer = 0
        Dim totalDespedimentoFeminino As Integer = 0
        Dim totalColetivoMasculino As Integer = 0
        Dim totalColetivoFeminino As Integer = 0
        Dim totalExtincaoMasculino As Integer = 0
        Dim totalExtincaoFeminino As Integer = 0
        Dim totalMobilidadeMasculino As Integer = 0
        Dim totalMobilidadeFeminino As Integer = 0
        Dim totalCedenciaMasculino As Integer = 0
        Dim totalCedenciaFeminino As Integer = 0
        Dim totalOutrasMasculino As Integer = 0
        Dim totalOutrasFeminino As Integer = 0
        Dim totalMasculino As Integer = 0
        Dim totalFeminino As Integer = 0
        Dim totalTotal As Integer = 0

        ' One pass both adds to the totals and adds the grid row. For example, two categories with
        ' Morte_M of 1 and 2 give totalMorteMasculino = 3, which ends up in txtMorteM.
        For Each Q9 In _Ldto
            totalMorteMasculino = totalMorteMasculino + Q9.Morte_M
            totalMorteFeminino = totalMorteFeminino + Q9.Morte_F
            totalCaducidadeMasculino = totalCaducidadeMasculino + Q9.Caducidade_M
            totalCaducidadeFeminino = totalCaducidadeFeminino + Q9.Caducidade_F
            totalReformaMasculino = totalReformaMasculino + Q9.Reforma_M
            totalReformaFeminino = totalReformaFeminino + Q9.Reforma_F
            totalIdadeMasculino = totalIdadeMasculino + Q9.Idade_M
            totalIdadeFeminino = totalIdadeFeminino + Q9.Idade_F
            totalConclusaoMasculino = totalConclusaoMasculino + Q9.Conclusao_M
            totalConclusaoFeminino = totalConclusaoFeminino + Q9.Conclusao_F
            totalRevogacaoMasculino = totalRevogacaoMasculino + Q9.Revogacao_M
            totalRevogacaoFeminino = totalRevogacaoFeminino + Q9.Revogacao_F
            totalResolucaoMasculino = totalResolucaoMasculino + Q9.Resolucao_M
            totalResolucaoFeminino = totalResolucaoFeminino + Q9.Resolucao_F
            totalDenunciaMasculino = totalDenunciaMasculino + Q9.Denuncia_M
            totaldenunciaFeminino = totaldenunciaFeminino + Q9.Denuncia_F
            totalDespedimentoMasculino = totalDespedimentoMasculino + Q9.Despedimento_M
            totalDespedimentoFeminino = totalDespedimentoFeminino + Q9.Despedimento_F
            totalColetivoMasculino = totalColetivoMasculino + Q9.Coletivo_M
            totalColetivoFeminino = totalColetivoFeminino + Q9.Coletivo_F
            totalExtincaoMasculino = totalExtincaoMasculino + Q9.Extincao_M
            totalExtincaoFeminino = totalExtincaoFeminino + Q9.Extincao_F
            totalMobilidadeMasculino = totalMobilidadeMasculino + Q9.Mobilidade_M
            totalMobilidadeFeminino = totalMobilidadeFeminino + Q9.Mobilidade_F
            totalCedenciaMasculino = totalCedenciaMasculino + Q9.Cedencia_M
            totalCedenciaFeminino = totalCedenciaFeminino + Q9.Cedencia_F
            totalOutrasMasculino = totalOutrasMasculino + Q9.Outras_M
            totalOutrasFeminino = totalOutrasFeminino + Q9.Outras_F
            ' The three total columns are summed from each item's own Total fields, not rebuilt
            ' from the per-column counts, so they show whatever the service reported.
            totalMasculino = totalMasculino + Q9.Total_M
            totalFeminino = totalFeminino + Q9.Total_F
            totalTotal = totalTotal + Q9.Total_Total

            ' Values are given by position, so this array's order must match the grid's column
            ' order; adding or moving a column means changing both.
            DGPessoal.Rows.Add(New Object() {Q9.Nome_Categoria, Q9.Morte_M, Q9.Morte_F, Q9.Caducidade_M, Q9.Caducidade_F, Q9.Reforma_M, Q9.Reforma_F, Q9.Idade_M, Q9.Idade_F, Q9.Conclusao_M, Q9.Conclusao_F, Q9.Revogacao_M, Q9.Revogacao_F, Q9.Resolucao_M, Q9.Resolucao_F, Q9.Denuncia_M, Q9.Denuncia_F, Q9.Despedimento_M, Q9.Despedimento_F, Q9.Coletivo_M, Q9.Coletivo_F, Q9.Extincao_M, Q9.Extincao_F, Q9.Mobilidade_M, Q9.Mobilidade_F, Q9.Cedencia_M, Q9.Cedencia_F, Q9.Outras_M, Q9.Outras_F, Q9.Total_M, Q9.Total_F, Q9.Total_Total})
            ' Keeping the DTO in the row's Tag lets the double-click handler recover the exact
            ' item even after the grid has been re-sorted.
            DGPessoal.LastRow.Tag = Q9

        Next Q9

        ' Sorting runs once, after every row is added. Each row carries its Tag along, so the
        ' row-to-item link survives the new order.
        DGPessoal.Sort(DGPessoal.Columns.Item(dgtCargoGrupoCarreira.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' Integer totals are assigned to Text through Visual Basic's implicit conversion to
        ' String.
        txtMorteM.Text = totalMorteMasculino
        txtMorteF.Text = totalMorteFeminino
        txtCaducidadeM.Text = totalCaducidadeMasculino
        txtCaducidadeF.Text = totalCaducidadeFeminino
        txtReformaM.Text = totalReformaMasculino
        txtReformaF.Text = totalReformaFeminino
        txtIdadeM.Text = totalIdadeMasculino
        txtIdadeF.Text = totalIdadeFeminino
        txtConclusaoM.Text = totalConclusaoMasculino
        txtConclusaoF.Text = totalConclusaoFeminino
        txtRevogacaoM.Text = totalRevogacaoMasculino
        txtRevogacaoF.Text = totalRevogacaoFeminino
        txtResolucaoM.Text = totalResolucaoMasculino
        txtResolucaoF.Text = totalResolucaoFeminino
        txtDenunciaM.Text = totalDenunciaMasculino
        txtDenunciaF.Text = totaldenunciaFeminino
        txtDespedimentoM.Text = totalDespedimentoMasculino
        txtDespedimentoF.Text = totalDespedimentoFeminino
        txtColetivoM.Text = totalColetivoMasculino
        txtColetivoF.Text = totalColetivoFeminino
        txtExtincaoM.Text = totalExtincaoMasculino
        txtExtincaoF.Text = totalExtincaoFeminino
        txtMobilidadeM.Text = totalMobilidadeMasculino
        txtMobilidadeF.Text = totalMobilidadeFeminino
        txtCedenciaM.Text = totalCedenciaMasculino
        txtCedenciaF.Text = totalCedenciaFeminino
        txtOutrasM.Text = totalOutrasMasculino
        txtOutrasF.Text = totalOutrasFeminino
        txtTotalM.Text = totalMasculino
        txtTotalF.Text = totalFeminino
        txtTotal.Text = totalTotal

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens a modal report listing the people behind the double-clicked row's category.
    ''' </summary>
    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick

        ' Double-clicking with no current row, such as on an empty grid, does nothing.
        If DGPessoal.CurrentRow Is Nothing Then Exit Sub
        ' The Tag was set by PopulateForm, so every grid row it added carries a
        ' DTOBalSocialQuadro9 to cast back.
        Dim Q9 As DTOBalSocialQuadro9 = DGPessoal.CurrentRow.Tag

        Dim Relatorio As New JRelFuncionarios()
        ' The report gets its list and category name before its own PopulateForm call, which comes
        ' next and runs before the dialog is shown.
        Relatorio.lPessoal = Q9.Lista_Pessoal
        Relatorio.nomeCategoria = Q9.Nome_Categoria

        Relatorio.PopulateForm()
        Relatorio.ShowDialog()
    End Sub

    ''' <summary>
    ''' Exports the rows in _Ldto to an Excel download. The text-box totals are not part of the
    ''' export.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Cursor = Cursors.WaitCursor
        Dim tabela As New DataTable

        ' These column names are the headers in the exported file. Some differ from the DTO
        ' property names, for example Limite_Idade_M for Idade_M and Total_Final for Total_Total.
        ' The order must match the value array added per row below.
        tabela.Columns.Add("Nome_Categoria", GetType(String))
        tabela.Columns.Add("Morte_M", GetType(Integer))
        tabela.Columns.Add("Morte_F", GetType(Integer))
        tabela.Columns.Add("Caducidade_M", GetType(Integer))
        tabela.Columns.Add("Caducidade_F", GetType(Integer))
        tabela.Columns.Add("Reforma_M", GetType(Integer))
        tabela.Columns.Add("Reforma_F", GetType(Integer))
        tabela.Columns.Add("Limite_Idade_M", GetType(Integer))
        tabela.Columns.Add("Limite_Idade_F", GetType(Integer))
        tabela.Columns.Add("Conclusao_M", GetType(Integer))
        tabela.Columns.Add("Conclusao_F", GetType(Integer))
        tabela.Columns.Add("Revogacao_M", GetType(Integer))
        tabela.Columns.Add("Revogacao_F", GetType(Integer))
        tabela.Columns.Add("Resolucao_M", GetType(Integer))
        tabela.Columns.Add("Resolucao_F", GetType(Integer))
        tabela.Columns.Add("Denuncia_M", GetType(Integer))
        tabela.Columns.Add("Denuncia_F", GetType(Integer))
        tabela.Columns.Add("Despedimento_M", GetType(Integer))
        tabela.Columns.Add("Despedimento_F", GetType(Integer))
        tabela.Columns.Add("Desp_Coletivo_M", GetType(Integer))
        tabela.Columns.Add("Desp_Coletivo_F", GetType(Integer))
        tabela.Columns.Add("Desp_Extincao_M", GetType(Integer))
        tabela.Columns.Add("Desp_Extincao_F", GetType(Integer))
        tabela.Columns.Add("Mobilidade_M", GetType(Integer))
        tabela.Columns.Add("Mobilidade_F", GetType(Integer))
        tabela.Columns.Add("Cedencia_M", GetType(Integer))
        tabela.Columns.Add("Cedencia_F", GetType(Integer))
        tabela.Columns.Add("Outras_M", GetType(Integer))
        tabela.Columns.Add("Outras_F", GetType(Integer))
        tabela.Columns.Add("Total_M", GetType(Integer))
        tabela.Columns.Add("Total_F", GetType(Integer))
        tabela.Columns.Add("Total_Final", GetType(Integer))

        ' Accepting changes after defining the schema leaves the table with no pending changes
        ' before any rows are added.
        tabela.AcceptChanges()

        ' The export sorts by Nome_Categoria on its own, so the file's order does not depend on
        ' how the grid is currently sorted.
        For Each Q9 In _Ldto.OrderBy(Function(x) x.Nome_Categoria)
            ' This is the same positional value list used for the grid rows, so it lines up with
            ' the 32 columns defined above.
            tabela.Rows.Add(New Object() {Q9.Nome_Categoria, Q9.Morte_M, Q9.Morte_F, Q9.Caducidade_M, Q9.Caducidade_F, Q9.Reforma_M, Q9.Reforma_F, Q9.Idade_M, Q9.Idade_F, Q9.Conclusao_M, Q9.Conclusao_F, Q9.Revogacao_M, Q9.Revogacao_F, Q9.Resolucao_M, Q9.Resolucao_F, Q9.Denuncia_M, Q9.Denuncia_F, Q9.Despedimento_M, Q9.Despedimento_F, Q9.Coletivo_M, Q9.Coletivo_F, Q9.Extincao_M, Q9.Extincao_F, Q9.Mobilidade_M, Q9.Mobilidade_F, Q9.Cedencia_M, Q9.Cedencia_F, Q9.Outras_M, Q9.Outras_F, Q9.Total_M, Q9.Total_F, Q9.Total_Total})
        Next

        tabela.AcceptChanges()
        ' The table is turned into Excel bytes and sent to the browser as a download named
        ' Balanco_Social_Q9.xls.
        SendFile(tabela.ExportToNewByteArrayExcel, "Balanco_Social_Q9.xls", DownloadContentType.Excel)
        Cursor = Cursors.Default
    End Sub

End Class
