' Shows one quarterly table of staff counts per category for the current school, split into male
' and female counts across age or qualification bands, with column totals. PopulateForm fetches
' the rows from the balance service and keeps them in _LDTO. It then fills the grid, tags each row
' with its source record, and writes the sums into the total text boxes. Double-clicking a grid
' row opens a dialog listing the people behind that row's counts. The Excel button exports the
' same records, so both handlers depend on PopulateForm having run first.
Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL
Imports Gizmox.WebGUI.Forms

Public Class TabBalSocQ4
    Inherits Global.InovarMais.Core.Web.UserControlBase
    ''' <summary>
    ''' One service instance for the life of the control, reused on every PopulateForm call.
    ''' </summary>
    Dim sBalSoc As New InovarServices.Pessoal.BalancoSocialService()

    ''' <summary>
    ''' Starts empty, so exporting before PopulateForm produces a file with only the header row;
    ''' each PopulateForm call replaces it wholesale with the newly fetched list.
    ''' </summary>
    Dim _LDTO As New List(Of DTOMapaDGAEPQuadro5)

    ''' <summary>
    ''' Rebuilds the grid and totals from scratch for the given year, month and reference date, so
    ''' it can be called again to refresh without rows piling up.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal DataCessacaoReferencia As Date)

        Me.Cursor = Cursors.WaitCursor

        ' Empties the grid so rows from an earlier call don't remain alongside the new ones.
        DGPessoal.Clear()

        ' Results are scoped to the logged-in user's school through UserHelper.IDDaEscola; the
        ' three parameters are passed straight through to the service.
        _LDTO = sBalSoc.GetMapaQ_4(UserHelper.IDDaEscola, Ano, Mes, DataCessacaoReferencia)

        ' Running column totals, one per grid column, summed from each record rather than read
        ' back from the grid. For example, two categories with Ano4_M of 3 and 5 leave
        ' PreEscol_Ano4_M at 8. The three totals columns are summed from the records' own Total
        ' fields, not recomputed here.
        Dim PreEscol_Menos4_M As Integer = 0
        Dim PreEscol_Menos4_F As Integer = 0
        Dim PreEscol_Ano4_M As Integer = 0
        Dim PreEscol_Ano4_F As Integer = 0
        Dim PreEscol_Ano6_M As Integer = 0
        Dim PreEscol_Ano6_F As Integer = 0
        Dim PreEscol_Ano9_M As Integer = 0
        Dim PreEscol_Ano9_F As Integer = 0
        Dim PreEscol_Ano11_M As Integer = 0
        Dim PreEscol_Ano11_F As Integer = 0
        Dim PreEscol_Ano12_M As Integer = 0
        Dim PreEscol_Ano12_F As Integer = 0
        Dim PreEscol_BACH_M As Integer = 0
        Dim PreEscol_BACH_F As Integer = 0
        Dim PreEscol_LICENC_M As Integer = 0
        Dim PreEscol_LICENC_F As Integer = 0
        Dim PreEscol_MESTR_M As Integer = 0
        Dim PreEscol_MESTR_F As Integer = 0
        Dim PreEscol_dout_M As Integer = 0
        Dim PreEscol_dout_F As Integer = 0
        Dim PreEscol_Total_M As Integer = 0
        Dim PreEscol_Total_F As Integer = 0
        Dim PreEscol_Total_Total As Integer = 0

        For Each currDTO As DTOMapaDGAEPQuadro5 In _LDTO
            PreEscol_Menos4_M = PreEscol_Menos4_M + currDTO.Menos4_M
            PreEscol_Menos4_F = PreEscol_Menos4_F + currDTO.Menos4_F
            PreEscol_Ano4_M = PreEscol_Ano4_M + currDTO.Ano4_M
            PreEscol_Ano4_F = PreEscol_Ano4_F + currDTO.Ano4_F
            PreEscol_Ano6_M = PreEscol_Ano6_M + currDTO.Ano6_M
            PreEscol_Ano6_F = PreEscol_Ano6_F + currDTO.Ano6_F
            PreEscol_Ano9_M = PreEscol_Ano9_M + currDTO.Ano9_M
            PreEscol_Ano9_F = PreEscol_Ano9_F + currDTO.Ano9_F
            PreEscol_Ano11_M = PreEscol_Ano11_M + currDTO.Ano11_M
            PreEscol_Ano11_F = PreEscol_Ano11_F + currDTO.Ano11_F
            PreEscol_Ano12_M = PreEscol_Ano12_M + currDTO.Ano12_M
            PreEscol_Ano12_F = PreEscol_Ano12_F + currDTO.Ano12_F
            PreEscol_BACH_M = PreEscol_BACH_M + currDTO.Bacharelato_M
            PreEscol_BACH_F = PreEscol_BACH_F + currDTO.Bacharelato_F
            PreEscol_LICENC_M = PreEscol_LICENC_M + currDTO.Licenciatura_M
            PreEscol_LICENC_F = PreEscol_LICENC_F + currDTO.Licenciatura_F
            PreEscol_MESTR_M = PreEscol_MESTR_M + currDTO.Mestrado_M
            PreEscol_MESTR_F = PreEscol_MESTR_F + currDTO.Mestrado_F
            PreEscol_dout_M = PreEscol_dout_M + currDTO.Doutoramento_M
            PreEscol_dout_F = PreEscol_dout_F + currDTO.Doutoramento_F
            PreEscol_Total_M = PreEscol_Total_M + currDTO.Total_M
            PreEscol_Total_F = PreEscol_Total_F + currDTO.Total_F
            PreEscol_Total_Total = PreEscol_Total_Total + currDTO.Total_Total
            ' Values are passed positionally, so their order must match the grid's column order.
            ' Adding a column means changing this call, the totals and the export table together.
            DGPessoal.Rows.Add(currDTO.Nome_Categoria,
                               currDTO.Menos4_M,
                               currDTO.Menos4_F,
                               currDTO.Ano4_M,
                               currDTO.Ano4_F,
                               currDTO.Ano6_M,
                               currDTO.Ano6_F,
                               currDTO.Ano9_M,
                               currDTO.Ano9_F,
                               currDTO.Ano11_M,
                               currDTO.Ano11_F,
                               currDTO.Ano12_M,
                               currDTO.Ano12_F,
                               currDTO.Bacharelato_M,
                               currDTO.Bacharelato_F,
                               currDTO.Licenciatura_M,
                               currDTO.Licenciatura_F,
                               currDTO.Mestrado_M,
                               currDTO.Mestrado_F,
                               currDTO.Doutoramento_M,
                               currDTO.Doutoramento_F,
                               currDTO.Total_M,
                               currDTO.Total_F,
                               currDTO.Total_Total)
            ' Keeping the record on the row lets the double-click handler find it after the sort
            ' below reorders the rows, when positions in _LDTO no longer match grid positions.
            DGPessoal.LastRow.Tag = currDTO


        Next

        ' Sorting happens once, after every row is added. The export orders by Nome_Categoria on
        ' its own and does not read this grid order.
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' Integer totals are assigned to Text through Visual Basic's implicit conversion to
        ' String.
        txtMenos4M.Text = PreEscol_Menos4_M
        txtMenos4F.Text = PreEscol_Menos4_F
        txt4M.Text = PreEscol_Ano4_M
        txt4F.Text = PreEscol_Ano4_F
        txt6M.Text = PreEscol_Ano6_M
        txt6F.Text = PreEscol_Ano6_F
        txt9M.Text = PreEscol_Ano9_M
        txt9F.Text = PreEscol_Ano9_F
        txt11M.Text = PreEscol_Ano11_M
        txt11F.Text = PreEscol_Ano11_F
        txt12M.Text = PreEscol_Ano12_M
        txt12F.Text = PreEscol_Ano12_F
        txtBacharM.Text = PreEscol_BACH_M
        txtBacharF.Text = PreEscol_BACH_F
        txtLicencM.Text = PreEscol_LICENC_M
        txtLicencF.Text = PreEscol_LICENC_F
        txtMestrM.Text = PreEscol_MESTR_M
        txtMestrF.Text = PreEscol_MESTR_F
        txtDoutM.Text = PreEscol_dout_M
        txtDoutF.Text = PreEscol_dout_F
        txtTotalM.Text = PreEscol_Total_M
        txtTotalF.Text = PreEscol_Total_F
        txtTotal.Text = PreEscol_Total_Total

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Opens a modal list of the staff behind the double-clicked category row.
    ''' </summary>
    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick
        If DGPessoal.CurrentRow IsNot Nothing Then
            ' The record comes from the Tag set during PopulateForm, so the right category is
            ' found regardless of the current sort.
            Dim tRel As DTOMapaDGAEPQuadro5 = DGPessoal.CurrentRow.Tag
            ' The dialog's lPessoal and nomeCategoria must be set before its PopulateForm is
            ' called, and ShowDialog blocks until it is closed.
            Dim mForm As New JRelFuncionarios
            mForm.lPessoal = tRel.Lista_Pessoal
            mForm.nomeCategoria = tRel.Nome_Categoria
            mForm.PopulateForm()
            mForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Builds the export from _LDTO rather than from the grid, so it reflects the last fetch and
    ''' includes only the per-category rows, not the totals shown in the text boxes.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor


        Dim mTable As New DataTable
        ' Column names differ slightly from the record properties, for example Menor_4_M and
        ' Total_Final, and these names become the spreadsheet headers.
        mTable.Columns.Add("Nome_Categoria", GetType(String))
        mTable.Columns.Add("Menor_4_M", GetType(Integer))
        mTable.Columns.Add("Menor_4_F", GetType(Integer))
        mTable.Columns.Add("Ano_4_M", GetType(Integer))
        mTable.Columns.Add("Ano_4_F", GetType(Integer))
        mTable.Columns.Add("Ano_6_M", GetType(Integer))
        mTable.Columns.Add("Ano_6_F", GetType(Integer))
        mTable.Columns.Add("Ano_9_M", GetType(Integer))
        mTable.Columns.Add("Ano_9_F", GetType(Integer))
        mTable.Columns.Add("Ano_11_M", GetType(Integer))
        mTable.Columns.Add("Ano_11_F", GetType(Integer))
        mTable.Columns.Add("Ano_12_M", GetType(Integer))
        mTable.Columns.Add("Ano_12_F", GetType(Integer))
        mTable.Columns.Add("Bacharelato_M", GetType(Integer))
        mTable.Columns.Add("Bacharelato_F", GetType(Integer))
        mTable.Columns.Add("Licenciatura_M", GetType(Integer))
        mTable.Columns.Add("Licenciatura_F", GetType(Integer))
        mTable.Columns.Add("Mestrado_M", GetType(Integer))
        mTable.Columns.Add("Mestrado_F", GetType(Integer))
        mTable.Columns.Add("Doutoramento_M", GetType(Integer))
        mTable.Columns.Add("Doutoramento_F", GetType(Integer))
        mTable.Columns.Add("Total_M", GetType(Integer))
        mTable.Columns.Add("Total_F", GetType(Integer))
        mTable.Columns.Add("Total_Final", GetType(Integer))

        mTable.AcceptChanges()

        ' Rows are written alphabetically by category name, and values are again positional, so
        ' their order must match the column definitions above.
        For Each currDTO As DTOMapaDGAEPQuadro5 In _LDTO.OrderBy(Function(x) x.Nome_Categoria)

            mTable.Rows.Add(currDTO.Nome_Categoria,
                                currDTO.Menos4_M,
                                currDTO.Menos4_F,
                                currDTO.Ano4_M,
                                currDTO.Ano4_F,
                                currDTO.Ano6_M,
                                currDTO.Ano6_F,
                                currDTO.Ano9_M,
                                currDTO.Ano9_F,
                                currDTO.Ano11_M,
                                currDTO.Ano11_F,
                                currDTO.Ano12_M,
                                currDTO.Ano12_F,
                                currDTO.Bacharelato_M,
                                currDTO.Bacharelato_F,
                                currDTO.Licenciatura_M,
                                currDTO.Licenciatura_F,
                                currDTO.Mestrado_M,
                                currDTO.Mestrado_F,
                                currDTO.Doutoramento_M,
                                currDTO.Doutoramento_F,
                                currDTO.Total_M,
                                currDTO.Total_F,
                                currDTO.Total_Total)
        Next

        ' The table is serialised to an in-memory Excel file through the extension method from the
        ' imported core library.
        Dim filedownload As Byte() = mTable.ExportToNewByteArrayExcel()

        ' Sends the bytes to the browser as a download with a fixed file name and the Excel
        ' content type.
        Me.SendFile(filedownload, "Balanco_Social_Q4.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub
End Class
