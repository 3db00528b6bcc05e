' Builds the Quadro 5 staff map for the current school: it fetches per-category counts from the
' DGAEP service, shows them in a grid with column totals, and keeps two export tables for Excel.
' PopulateForm fills the grid, both DataTables and the footer text boxes in a single pass over the
' service rows. Each grid row carries its DTO in Tag, and the double-click handler reads it to
' open the staff list for that category. The Excel button asks whether to include staff and sends
' whichever table the last PopulateForm call built; before any call, both tables are empty and
' have no columns.
Imports InovarMais.Core.Shared


Public Class TabQuadro5
    Inherits InovarMais.Core.Web.UserControlBase


    ''' <summary>
    ''' Service client used only by PopulateForm to fetch the map rows.
    ''' </summary>
    Private sDGAEP As New InovarServices.Pessoal.DGAEPService
    ''' <summary>
    ''' One row per category with its counts, rebuilt on every PopulateForm call and exported by
    ''' ImprimeSemFuncionarios.
    ''' </summary>
    Dim DTImpressao As New DataTable
    ''' <summary>
    ''' One row per staff member, repeating the counts of that member's category and adding Processo
    ''' and Nome; exported by ImprimeComFuncionarios.
    ''' </summary>
    Dim DTImpressaoComFuncionarios As New DataTable


    ''' <summary>
    ''' Ano, Mes and the reference cessation date are passed through to the service unchanged,
    ''' together with the school id from UserHelper.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, Mes As Integer, DataCessacaoReferencia As Date)
        Cursor = Cursors.WaitCursor

        ' Clearing first stops repeated calls from appending a second copy of the rows to the
        ' grid.
        DGPessoal.Clear

        ' Every later step reads only from this list, so an empty list leaves the grid empty and
        ' sets every total box to 0.
        Dim LP As List(Of InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro5) = sDGAEP.GetMapaQuadro_5(UserHelper.IDDaEscola, Ano, Mes, DataCessacaoReferencia)
        ' A fresh table drops the previous results. Rows.Add maps its values by position, so this
        ' column order must match the argument order in the loop below.
        DTImpressao = New DataTable
        DTImpressao.Columns.Add("Cargo_Carreira_Tipo", GetType(String))
        DTImpressao.Columns.Add("Menos4Ano_M", GetType(Integer))
        DTImpressao.Columns.Add("Menos4Ano_F", GetType(Integer))
        DTImpressao.Columns.Add("Ano_4_M", GetType(Integer))
        DTImpressao.Columns.Add("Ano_4_F", GetType(Integer))
        DTImpressao.Columns.Add("Ano_6_M", GetType(Integer))
        DTImpressao.Columns.Add("Ano_6_F", GetType(Integer))
        DTImpressao.Columns.Add("Ano_9_M", GetType(Integer))
        DTImpressao.Columns.Add("Ano_9_F", GetType(Integer))
        DTImpressao.Columns.Add("Ano_11_M", GetType(Integer))
        DTImpressao.Columns.Add("Ano_11_F", GetType(Integer))
        DTImpressao.Columns.Add("Ano_12_M", GetType(Integer))
        DTImpressao.Columns.Add("Ano_12_F", GetType(Integer))
        DTImpressao.Columns.Add("Bacharelato_M", GetType(Integer))
        DTImpressao.Columns.Add("Bacharelato_F", GetType(Integer))
        DTImpressao.Columns.Add("Licenciatura_M", GetType(Integer))
        DTImpressao.Columns.Add("Licenciatura_F", GetType(Integer))
        DTImpressao.Columns.Add("Mestrado_M", GetType(Integer))
        DTImpressao.Columns.Add("Mestrado_F", GetType(Integer))
        DTImpressao.Columns.Add("Doutoramento_M", GetType(Integer))
        DTImpressao.Columns.Add("Doutoramento_F", GetType(Integer))
        DTImpressao.Columns.Add("Total_M", GetType(Integer))
        DTImpressao.Columns.Add("Total_F", GetType(Integer))
        DTImpressao.Columns.Add("Total", GetType(Integer))
        DTImpressao.AcceptChanges()

        ' Same 24 columns as DTImpressao plus Processo and Nome, 26 in all, again in the
        ' positional order used by Rows.Add further down.
        DTImpressaoComFuncionarios = New DataTable
        DTImpressaoComFuncionarios.Columns.Add("Cargo_Carreira_Tipo", GetType(String))
        DTImpressaoComFuncionarios.Columns.Add("Menos4Ano_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Menos4Ano_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_4_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_4_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_6_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_6_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_9_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_9_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_11_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_11_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_12_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Ano_12_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Bacharelato_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Bacharelato_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Licenciatura_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Licenciatura_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Mestrado_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Mestrado_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Doutoramento_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Doutoramento_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Total_M", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Total_F", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Total", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Processo", GetType(Integer))
        DTImpressaoComFuncionarios.Columns.Add("Nome", GetType(String))
        DTImpressaoComFuncionarios.AcceptChanges()

        ' Running totals over all categories, shown in the footer text boxes once the loop ends.
        Dim Menos4_M As Integer = 0
        Dim Menos4_F As Integer = 0
        Dim ano4_M As Integer = 0
        Dim ano4_F As Integer = 0
        Dim ano6_M As Integer = 0
        Dim ano6_F As Integer = 0
        Dim ano9_M As Integer = 0
        Dim ano9_F As Integer = 0
        Dim ano11_M As Integer = 0
        Dim ano11_F As Integer = 0
        Dim ano12_M As Integer = 0
        Dim ano12_F As Integer = 0
        Dim Bacharel_M As Integer = 0
        Dim Bacharel_F As Integer = 0
        Dim Licencia_M As Integer = 0
        Dim Licencia_F As Integer = 0
        Dim Mestrado_M As Integer = 0
        Dim Mestrado_F As Integer = 0
        Dim Doutoramen_M As Integer = 0
        Dim Doutoramen_F As Integer = 0
        Dim Total_M As Integer = 0
        Dim Total_F As Integer = 0
        Dim TotalGeral As Integer = 0

        ' Each DTO is one category. For example, two categories with Ano4_M of 3 and 2 leave
        ' ano4_M at 5, and txt4M shows 5.
        For Each dto As InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro5 In LP
            'Totais Verticais
            Menos4_M = Menos4_M + dto.Menos4_M
            Menos4_F = Menos4_F + dto.Menos4_F
            ano4_M = ano4_M + dto.Ano4_M
            ano4_F = ano4_F + dto.Ano4_F
            ano6_M = ano6_M + dto.Ano6_M
            ano6_F = ano6_F + dto.Ano6_F
            ano9_M = ano9_M + dto.Ano9_M
            ano9_F = ano9_F + dto.Ano9_F
            ano11_M = ano11_M + dto.Ano11_M
            ano11_F = ano11_F + dto.Ano11_F
            ano12_M = ano12_M + dto.Ano12_M
            ano12_F = ano12_F + dto.Ano12_F
            Bacharel_M = Bacharel_M + dto.Bacharelato_M
            Bacharel_F = Bacharel_F + dto.Bacharelato_F
            Licencia_M = Licencia_M + dto.Licenciatura_M
            Licencia_F = Licencia_F + dto.Licenciatura_F
            Mestrado_M = Mestrado_M + dto.Mestrado_M
            Mestrado_F = Mestrado_F + dto.Mestrado_F
            Doutoramen_M = Doutoramen_M + dto.Doutoramento_M
            Doutoramen_F = Doutoramen_F + dto.Doutoramento_F
            ' The total columns add up the service's own per-row totals instead of recomputing
            ' them from the qualification columns, so the footer shows whatever totals the service
            ' returned.
            Total_M = Total_M + dto.Total_M
            Total_F = Total_F + dto.Total_F
            TotalGeral = TotalGeral + dto.Total_Total
            'Carregamento linha GRID

            DGPessoal.Rows.Add(
                dto.Nome_Categoria,
                    dto.Menos4_M,
                    dto.Menos4_F,
                    dto.Ano4_M,
                    dto.Ano4_F,
                    dto.Ano6_M,
                    dto.Ano6_F,
                    dto.Ano9_M,
                    dto.Ano9_F,
                    dto.Ano11_M,
                    dto.Ano11_F,
                    dto.Ano12_M,
                    dto.Ano12_F,
                    dto.Bacharelato_M,
                    dto.Bacharelato_F,
                    dto.Licenciatura_M,
                    dto.Licenciatura_F,
                    dto.Mestrado_M,
                    dto.Mestrado_F,
                    dto.Doutoramento_M,
                    dto.Doutoramento_F,
                    dto.Total_M,
                    dto.Total_F,
                    dto.Total_Total)
            ' The DTO stored here is what DGPessoal_CellDoubleClick reads back, so every grid row
            ' must get its Tag.
            DGPessoal.LastRow.Tag = dto


            ' Same values in the same order as the grid row, so the export without staff matches
            ' the grid before it is sorted.
            DTImpressao.Rows.Add(
                dto.Nome_Categoria,
                    dto.Menos4_M,
                    dto.Menos4_F,
                    dto.Ano4_M,
                    dto.Ano4_F,
                    dto.Ano6_M,
                    dto.Ano6_F,
                    dto.Ano9_M,
                    dto.Ano9_F,
                    dto.Ano11_M,
                    dto.Ano11_F,
                    dto.Ano12_M,
                    dto.Ano12_F,
                    dto.Bacharelato_M,
                    dto.Bacharelato_F,
                    dto.Licenciatura_M,
                    dto.Licenciatura_F,
                    dto.Mestrado_M,
                    dto.Mestrado_F,
                    dto.Doutoramento_M,
                    dto.Doutoramento_F,
                    dto.Total_M,
                    dto.Total_F,
                    dto.Total_Total)


            ' A category with three staff entries adds three rows that repeat its counts, and a
            ' category with an empty list adds none, so its counts are missing from the export
            ' with staff. For Each over a Lista_Pessoal that is Nothing throws.
            For Each funcionario As InovarServices.DALDTOs.DTODadosFuncIdentificacao In dto.Lista_Pessoal


                DTImpressaoComFuncionarios.Rows.Add(
                    dto.Nome_Categoria,
                        dto.Menos4_M,
                        dto.Menos4_F,
                        dto.Ano4_M,
                        dto.Ano4_F,
                        dto.Ano6_M,
                        dto.Ano6_F,
                        dto.Ano9_M,
                        dto.Ano9_F,
                        dto.Ano11_M,
                        dto.Ano11_F,
                        dto.Ano12_M,
                        dto.Ano12_F,
                        dto.Bacharelato_M,
                        dto.Bacharelato_F,
                        dto.Licenciatura_M,
                        dto.Licenciatura_F,
                        dto.Mestrado_M,
                        dto.Mestrado_F,
                        dto.Doutoramento_M,
                        dto.Doutoramento_F,
                        dto.Total_M,
                        dto.Total_F,
                        dto.Total_Total,
                        funcionario.NumProc,
                        funcionario.Nome)
            Next

        Next

        ' Only the grid is sorted by category; both DataTables keep the service's order. Tags move
        ' with their rows, so a double-click still finds the matching DTO after sorting.
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' Commits the added rows so that both tables hold them in the Unchanged state.
        DTImpressao.AcceptChanges()
        DTImpressaoComFuncionarios.AcceptChanges()

        ' Integers go into Text through Visual Basic's implicit conversion to String.
        txtMenos4M.Text = Menos4_M
        txtMenos4F.Text = Menos4_F
        txt4M.Text = ano4_M
        txt4F.Text = ano4_F
        txt6M.Text = ano6_M
        txt6F.Text = ano6_F
        txt9M.Text = ano9_M
        txt9F.Text = ano9_F
        txt11M.Text = ano11_M
        txt11F.Text = ano11_F
        txt12M.Text = ano12_M
        txt12F.Text = ano12_F
        txtBacharM.Text = Bacharel_M
        txtBacharF.Text = Bacharel_F
        txtLicencM.Text = Licencia_M
        txtLicencF.Text = Licencia_F
        txtMestrM.Text = Mestrado_M
        txtMestrF.Text = Mestrado_F
        txtDoutM.Text = Doutoramen_M
        txtDoutF.Text = Doutoramen_F
        txtTotalM.Text = Total_M
        txtTotalF.Text = Total_F
        txtTotal.Text = TotalGeral

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the staff list of the clicked category. It reads CurrentRow, not the event's row
    ''' index, to find the category.
    ''' </summary>
    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick
        'verifica linha activa
        If DGPessoal.CurrentRow Is Nothing = False Then

            Dim r As Gizmox.WebGUI.Forms.DataGridViewRow

            r = DGPessoal.CurrentRow
            ' The Tag was set to this DTO type in PopulateForm, so the cast holds for every row
            ' the grid got from there.
            Dim Linha As InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro5 = CType(r.Tag, InovarServices.DALDTOsPESSOAL.DTOMapaDGAEPQuadro5)

            ' Both properties must be set before JF.PopulateForm runs, and it must run before
            ' ShowDialog so that the dialog opens already filled.
            Dim JF As New JRelFuncionarios
            JF.lPessoal = Linha.Lista_Pessoal
            JF.nomeCategoria = Linha.Nome_Categoria

            JF.PopulateForm()
            JF.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' A new message box is created on each click, so the handlers attached below do not pile up
    ''' across clicks. Yes exports with staff and No exports without.
    ''' </summary>
    Private Sub btExcel_Click(sender As System.Object, e As System.EventArgs) Handles btExcel.Click

        Dim oMB As New MyYesOrNoMessageBox
        oMB.TituloMensagem = "Ficheiro Excel"
        oMB.ConteudoMensagem = "Incluir Listagem de Funcionários/Docentes ?"
        AddHandler oMB.BotaoSimClicked, AddressOf ImprimeComFuncionarios
        AddHandler oMB.BotaoNaoClicked, AddressOf ImprimeSemFuncionarios
        oMB.ShowDialog()
    End Sub

    Private Sub ImprimeSemFuncionarios()

        Cursor = Cursors.WaitCursor

        ' Exports the per-category table as a forced download. Both choices use the same file
        ' name, so only the content differs.
        Me.SendFile(DTImpressao.ExportToNewByteArrayExcel, "SIOE_Q5.xls", DownloadContentType.Forced)

        Cursor = Cursors.Default

    End Sub

    Private Sub ImprimeComFuncionarios()

        Cursor = Cursors.WaitCursor

        ' Same export as ImprimeSemFuncionarios but from the per-staff table, whose rows also
        ' carry Processo and Nome.
        Me.SendFile(DTImpressaoComFuncionarios.ExportToNewByteArrayExcel, "SIOE_Q5.xls", DownloadContentType.Forced)

        Cursor = Cursors.Default

    End Sub


End Class
