' Shows a per-category staff breakdown by age band and sex for the current school, with an Excel
' export of the same figures. PopulateForm loads the rows from BalancoSocialService, fills the
' grid, sums every column into the footer text boxes and keeps the rows in _LDTO. The double-click
' handler and the export button both read what that last call left behind: the grid row tags and
' _LDTO, plus the _Deficientes flag for the export file name. PopulateForm must therefore run
' before either of them has data to work with.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports i9.API.Pessoal
Imports i9.Services
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared

Public Class TabBalSocQ2
    Inherits UserControlBase

    Dim sBalSoc As New BalancoSocialService
    ''' <summary>
    ''' Rows from the most recent PopulateForm call. The Excel export reads them again, so an export
    ''' made before any load produces a file with headers only.
    ''' </summary>
    Dim _LDTO As New List(Of DTOMapaDGAEPQuadro4)
    ''' <summary>
    ''' Remembers which query filled _LDTO, so the export file name matches the table on screen.
    ''' </summary>
    Dim _Deficientes As Boolean = False
    Public Sub PopulateForm(Ano As Integer, Mes As Integer, Deficientes As Boolean, DataCessacaoReferencia As Date)
        Me.Cursor = Cursors.WaitCursor
        DGPessoal.Clear()

        ' The cutoff passed to both queries is always 31 December of Ano, built from a "31-12-"
        ' string. For example, Ano 2023 gives "31-12-2023" with the time part dropped. Neither Mes
        ' nor DataCessacaoReferencia changes it.
        Dim dataCessacao As Date = Utils.CDateMinha("31-12-" & Ano).Date
        _Deficientes = Deficientes

        ' The flag picks the query. Only GetMapaQ_2 also receives DataCessacaoReferencia.
        If Deficientes Then
            _LDTO = sBalSoc.GetMapaQ_6(UserHelper.IDDaEscola, Ano, Mes, dataCessacao)
        Else
            _LDTO = sBalSoc.GetMapaQ_2(UserHelper.IDDaEscola, Ano, Mes, dataCessacao, DataCessacaoReferencia)
        End If

        ' One running total per grid column. They feed the footer text boxes once the loop ends.
        Dim iMenos20M As Integer = 0
        Dim iMenos20F As Integer = 0
        Dim i2024M As Integer = 0
        Dim i2024F As Integer = 0
        Dim i2529M As Integer = 0
        Dim i2529F As Integer = 0
        Dim i3034M As Integer = 0
        Dim i3034F As Integer = 0
        Dim i3539M As Integer = 0
        Dim i3539F As Integer = 0
        Dim i4044M As Integer = 0
        Dim i4044F As Integer = 0
        Dim i4549M As Integer = 0
        Dim i4549F As Integer = 0
        Dim i5054M As Integer = 0
        Dim i5054F As Integer = 0
        Dim i5559M As Integer = 0
        Dim i5559F As Integer = 0
        Dim i6064M As Integer = 0
        Dim i6064F As Integer = 0
        Dim i6569M As Integer = 0
        Dim i6569F As Integer = 0
        Dim iMais70M As Integer = 0
        Dim iMais70F As Integer = 0
        Dim iTotalM As Integer = 0
        Dim iTotalF As Integer = 0
        Dim iTotalTotal As Integer = 0


        ' Each DTO adds its values to the matching totals. The footer totals are sums of the
        ' per-row Total fields, not recomputed from the age bands. For example, two categories
        ' with Menos20_M of 3 and 2 show "5" in txtMenos20M.
        For Each item In _LDTO
            iMenos20M += item.Menos20_M
            iMenos20F += item.Menos20_F
            i2024M += item.I2024_M
            i2024F += item.I2024_F
            i2529M += item.I2529_M
            i2529F += item.I2529_F
            i3034M += item.I3034_M
            i3034F += item.I3034_F
            i3539M += item.I3539_M
            i3539F += item.I3539_F
            i4044M += item.I4044_M
            i4044F += item.I4044_F
            i4549M += item.I4549_M
            i4549F += item.I4549_F
            i5054M += item.I5054_M
            i5054F += item.I5054_F
            i5559M += item.I5559_M
            i5559F += item.I5559_F
            i6064M += item.I6064_M
            i6064F += item.I6064_F
            i6569M += item.I6569_M
            i6569F += item.I6569_F
            iMais70M += item.Mais70_M
            iMais70F += item.Mais70_F
            iTotalM += item.Total_M
            iTotalF += item.Total_F
            iTotalTotal += item.Total_Total

            ' Values are passed in grid column order, so adding, removing or reordering a grid
            ' column means changing this argument list to match.
            With DGPessoal.Rows
                .Add(item.Nome_Categoria, item.Menos20_M, item.Menos20_F, item.I2024_M, item.I2024_F, item.I2529_M, item.I2529_F, item.I3034_M, item.I3034_F, item.I3539_M, item.I3539_F, item.I4044_M, item.I4044_F,
                     item.I4549_M, item.I4549_F, item.I5054_M, item.I5054_F, item.I5559_M, item.I5559_F, item.I6064_M, item.I6064_F, item.I6569_M, item.I6569_F, item.Mais70_M, item.Mais70_F, item.Total_M, item.Total_F,
                     item.Total_Total)
                ' The DTO is kept on the row so the double-click handler can get back the full
                ' record, including its staff list, after sorting has moved rows away from _LDTO
                ' order.
                DGPessoal.LastRow.Tag = item
            End With

        Next

        ' Sorting happens after all rows are added, so the grid shows categories in ascending
        ' order of the Cargo column whatever order the service returned.
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' Integer totals are assigned straight to Text through Visual Basic's implicit conversion
        ' to String.
        txtMenos20M.Text = iMenos20M
        txtMenos20F.Text = iMenos20F
        txt2024M.Text = i2024M
        txt2024F.Text = i2024F
        txt2529M.Text = i2529M
        txt2529F.Text = i2529F
        txt3034M.Text = i3034M
        txt3034F.Text = i3034F
        txt3539M.Text = i3539M
        txt3539F.Text = i3539F
        txt4044M.Text = i4044M
        txt4044F.Text = i4044F
        txt4549M.Text = i4549M
        txt4549F.Text = i4549F
        txt5054M.Text = i5054M
        txt5054F.Text = i5054F
        txt5559M.Text = i5559M
        txt5559F.Text = i5559F
        txt6064M.Text = i6064M
        txt6064F.Text = i6064F
        txt6569M.Text = i6569M
        txt6569F.Text = i6569F
        txtMais70M.Text = iMais70M
        txtMais70F.Text = iMais70F
        txtTotalM.Text = iTotalM
        txtTotalF.Text = iTotalF
        txtTotal.Text = iTotalTotal


        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick
        ' A double-click with no current row, such as on an empty grid, does nothing.
        If Me.DGPessoal.CurrentRow Is Nothing Then Exit Sub
        Dim item As DTOMapaDGAEPQuadro4
        ' The Tag set during PopulateForm is converted back to the DTO type implicitly.
        item = Me.DGPessoal.CurrentRow.Tag

        ' The dialog gets the category's staff list and name before PopulateForm, because it needs
        ' them to fill itself. It is then shown modally.
        Dim _Presencas As New JRelFuncionarios
        _Presencas.lPessoal = item.Lista_Pessoal
        _Presencas.nomeCategoria = item.Nome_Categoria
        _Presencas.PopulateForm()
        _Presencas.ShowDialog()
    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor
        ' Column names and order here mirror the DTO fields used for the grid, with Total_Total
        ' exported as Total_Final.
        Dim objTabela As New DataTable()

        objTabela.Columns.Add("Nome_Categoria", GetType(String))
        objTabela.Columns.Add("Menos_20_M", GetType(Integer))
        objTabela.Columns.Add("Menos_20_F", GetType(Integer))
        objTabela.Columns.Add("Idade_20_24_M", GetType(Integer))
        objTabela.Columns.Add("Idade_20_24_F", GetType(Integer))
        objTabela.Columns.Add("Idade_25_29_M", GetType(Integer))
        objTabela.Columns.Add("Idade_25_29_F", GetType(Integer))
        objTabela.Columns.Add("Idade_30_34_M", GetType(Integer))
        objTabela.Columns.Add("Idade_30_34_F", GetType(Integer))
        objTabela.Columns.Add("Idade_35_39_M", GetType(Integer))
        objTabela.Columns.Add("Idade_35_39_F", GetType(Integer))
        objTabela.Columns.Add("Idade_40_44_M", GetType(Integer))
        objTabela.Columns.Add("Idade_40_44_F", GetType(Integer))
        objTabela.Columns.Add("Idade_45_49_M", GetType(Integer))
        objTabela.Columns.Add("Idade_45_49_F", GetType(Integer))
        objTabela.Columns.Add("Idade_50_54_M", GetType(Integer))
        objTabela.Columns.Add("Idade_50_54_F", GetType(Integer))
        objTabela.Columns.Add("Idade_55_59_M", GetType(Integer))
        objTabela.Columns.Add("Idade_55_59_F", GetType(Integer))
        objTabela.Columns.Add("Idade_60_64_M", GetType(Integer))
        objTabela.Columns.Add("Idade_60_64_F", GetType(Integer))
        objTabela.Columns.Add("Idade_65_69_M", GetType(Integer))
        objTabela.Columns.Add("Idade_65_69_F", GetType(Integer))
        objTabela.Columns.Add("Mais_70_M", GetType(Integer))
        objTabela.Columns.Add("Mais_70_F", GetType(Integer))
        objTabela.Columns.Add("Total_M", GetType(Integer))
        objTabela.Columns.Add("Total_F", GetType(Integer))
        objTabela.Columns.Add("Total_Final", GetType(Integer))


        objTabela.AcceptChanges()
        ' Rows are ordered by Nome_Categoria so the sheet follows a name order, taken from _LDTO
        ' rather than from the grid.
        For Each item In (From x In _LDTO Order By x.Nome_Categoria)
            objTabela.Rows.Add(item.Nome_Categoria, item.Menos20_M, item.Menos20_F, item.I2024_M, item.I2024_F, item.I2529_M, item.I2529_F, item.I3034_M, item.I3034_F, item.I3539_M, item.I3539_F, item.I4044_M, item.I4044_F, item.I4549_M, item.I4549_F, item.I5054_M, item.I5054_F, item.I5559_M, item.I5559_F, item.I6064_M, item.I6064_F, item.I6569_M, item.I6569_F, item.Mais70_M, item.Mais70_F, item.Total_M, item.Total_F, item.Total_Total)
        Next
        objTabela.AcceptChanges()

        ' The file name follows the query used by the last PopulateForm call: Q6 when it loaded
        ' with Deficientes set, Q2 otherwise.
        If _Deficientes Then
            Me.SendFile(objTabela.ExportToNewByteArrayExcel, "Balanco_Social_Q6.xls", DownloadContentType.Excel)
        Else
            Me.SendFile(objTabela.ExportToNewByteArrayExcel, "Balanco_Social_Q2.xls", DownloadContentType.Excel)
        End If

        Me.Cursor = Cursors.Default
    End Sub
End Class
