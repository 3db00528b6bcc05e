' Shows the tables for one school, year and month as a grid. Each grid row is one category with M
' and F counts per age band, plus totals. The code sums every column into footer text boxes.
' Double-clicking a row opens a dialog listing that row's staff. The loaded rows can also be
' exported as an Excel file. PopulateForm must run first, because the double-click handler and the
' export rely on the list and the row tags it fills.
Imports InovarServices
Imports i9.Services
Imports InovarServices.DALDTOsPESSOAL
Imports System.Data


Public Class TabBalSocQ3
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Service object that supplies the per-category rows through GetMapaQ_3.
    ''' </summary>
    Private sBalSoc As New InovarServices.Pessoal.BalancoSocialService
    ''' <summary>
    ''' Holds the list from the most recent PopulateForm call and is read again by btExcel_Click.
    ''' Until PopulateForm runs it is empty, so an export at that point produces a file with headers
    ''' only.
    ''' </summary>
    Private _LDTO As New List(Of DTOBalSocialQuadro3)

#Region "Métodos Formulário"

    ''' <summary>
    ''' Clears the grid and reloads it, computing the footer totals in the same single pass over the
    ''' fetched rows.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)

        Dim menosde5Anos_M As Integer = 0
        Dim menosde5Anos_F As Integer = 0
        Dim ano59_M As Integer = 0
        Dim ano59_F As Integer = 0
        Dim ano1014_M As Integer = 0
        Dim ano1014_F As Integer = 0
        Dim ano1519_M As Integer = 0
        Dim ano1519_F As Integer = 0
        Dim ano2024_M As Integer = 0
        Dim ano2024_F As Integer = 0
        Dim ano2529_M As Integer = 0
        Dim ano2529_F As Integer = 0
        Dim ano3034_M As Integer = 0
        Dim ano3034_F As Integer = 0
        Dim ano3539_M As Integer = 0
        Dim ano3539_F As Integer = 0
        Dim mais40_M As Integer = 0
        Dim mais40_F As Integer = 0
        Dim total_M As Integer = 0
        Dim total_F As Integer = 0
        Dim total_Total As Integer = 0

        'Muda o Cursor
        Cursor = Cursors.WaitCursor
        'Pesquisa de Dados
        DGPessoal.Clear()

        ' Replaces the previous list completely. The data is scoped to the current user's school
        ' through UserHelper.IDDaEscola.
        _LDTO = sBalSoc.GetMapaQ_3(UserHelper.IDDaEscola, Ano, Mes)

        For Each DTO As DTOBalSocialQuadro3 In _LDTO
            ' Running column sums. For example, two categories with Total_M of 3 and 5 give a
            ' footer txtTotalM of 8. The grand total is summed from each row's Total_Total rather
            ' than from total_M plus total_F, so it reflects the service's own row totals.
            menosde5Anos_M += DTO.Menos5Anos_M
            menosde5Anos_F += DTO.Menos5Anos_F
            ano59_M += DTO.Ano59_M
            ano59_F += DTO.Ano59_F
            ano1014_M += DTO.Ano1014_M
            ano1014_F += DTO.Ano1014_F
            ano1519_M += DTO.Ano1519_M
            ano1519_F += DTO.Ano1519_F
            ano2024_M += DTO.Ano2024_M
            ano2024_F += DTO.Ano2024_F
            ano2529_M += DTO.Ano2529_M
            ano2529_F += DTO.Ano2529_F
            ano3034_M += DTO.Ano3034_M
            ano3034_F += DTO.Ano3034_F
            ano3539_M += DTO.Ano3539_M
            ano3539_F += DTO.Ano3539_F
            mais40_M += DTO.Mais40_M
            mais40_F += DTO.Mais40_F
            total_M += DTO.Total_M
            total_F += DTO.Total_F
            total_Total += DTO.Total_Total

            ' The argument order must match the grid's column order, because the values are placed
            ' by position.
            DGPessoal.Rows.Add(DTO.Nome_Categoria, DTO.Menos5Anos_M, DTO.Menos5Anos_F, DTO.Ano59_M, DTO.Ano59_F,
                               DTO.Ano1014_M, DTO.Ano1014_F, DTO.Ano1519_M, DTO.Ano1519_F, DTO.Ano2024_M, DTO.Ano2024_F,
                               DTO.Ano2529_M, DTO.Ano2529_F, DTO.Ano3034_M, DTO.Ano3034_F, DTO.Ano3539_M,
                               DTO.Ano3539_F, DTO.Mais40_M, DTO.Mais40_F, DTO.Total_M, DTO.Total_F, DTO.Total_Total)
            ' Stores the DTO on the row so the double-click handler can recover it even after
            ' sorting reorders the rows.
            DGPessoal.LastRow.Tag = DTO
        Next

        ' The sort runs once, after all rows are added. The footer sums do not depend on row
        ' order.
        DGPessoal.Sort(DGPessoal.Columns(Me.dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        'Rodapé
        txtMenos5M.Text = menosde5Anos_M
        ' Each Integer is turned into text by implicit conversion when it is assigned to Text.
        txtMenos5F.Text = menosde5Anos_F
        txt59M.Text = ano59_M
        txt59F.Text = ano59_F
        txt1014M.Text = ano1014_M
        txt1014F.Text = ano1014_F
        txt1519M.Text = ano1519_M
        txt1519F.Text = ano1519_F
        txt2024M.Text = ano2024_M
        txt2024F.Text = ano2024_F
        txt2529M.Text = ano2529_M
        txt2529F.Text = ano2529_F
        txt3034M.Text = ano3034_M
        txt3034F.Text = ano3034_F
        txt3539M.Text = ano3539_M
        txt3539F.Text = ano3539_F
        txtMais40M.Text = mais40_M
        txtMais4F.Text = mais40_F
        txtTotalM.Text = total_M
        txtTotalF.Text = total_F
        txtTotal.Text = total_Total

        'Muda o Cursor
        Cursor = Cursors.Default

    End Sub

#End Region

#Region "Controlos"

    Private Sub DGPessoal_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick

        ' CurrentRow is Nothing when no row is selected, and the handler then does nothing.
        If (DGPessoal.CurrentRow IsNot Nothing) Then

            ' Every row added by PopulateForm carries its DTO in Tag, so the cast recovers the
            ' full record for that category.
            Dim DTO As DTOBalSocialQuadro3 = CType(DGPessoal.CurrentRow.Tag, DTOBalSocialQuadro3)

            ' Passes the category's staff list and name to the dialog. The dialog's PopulateForm
            ' is called before ShowDialog so it opens already filled.
            Dim f As New JRelFuncionarios With {.lPessoal = DTO.Lista_Pessoal, .nomeCategoria = DTO.Nome_Categoria}
            f.PopulateForm()
            f.ShowDialog()
        End If

    End Sub

#End Region

    Private Sub btExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcel.Click

        'Muda o Cursor
        Cursor = Cursors.WaitCursor

        ' The columns are declared in the same order as the values passed to Rows.Add below,
        ' because rows are filled by position.
        Dim dt As New DataTable
        dt.Columns.Add("Nome_Categoria", GetType(String))
        dt.Columns.Add("Menos_5_M", GetType(Integer))
        dt.Columns.Add("Menos_5_F", GetType(Integer))
        dt.Columns.Add("Ano_5_9_M", GetType(Integer))
        dt.Columns.Add("Ano_5_9_F", GetType(Integer))
        dt.Columns.Add("Ano_10_14_M", GetType(Integer))
        dt.Columns.Add("Ano_10_14_F", GetType(Integer))
        dt.Columns.Add("Ano_15_19_M", GetType(Integer))
        dt.Columns.Add("Ano_15_19_F", GetType(Integer))
        dt.Columns.Add("Ano_20_24_M", GetType(Integer))
        dt.Columns.Add("Ano_20_24_F", GetType(Integer))
        dt.Columns.Add("Ano_25_29_M", GetType(Integer))
        dt.Columns.Add("Ano_25_29_F", GetType(Integer))
        dt.Columns.Add("Ano_30_34_M", GetType(Integer))
        dt.Columns.Add("Ano_30_34_F", GetType(Integer))
        dt.Columns.Add("Ano_35_39_M", GetType(Integer))
        dt.Columns.Add("Ano_35_39_F", GetType(Integer))
        dt.Columns.Add("Mais_40_M", GetType(Integer))
        dt.Columns.Add("Mais_40_F", GetType(Integer))
        dt.Columns.Add("Total_M", GetType(Integer))
        dt.Columns.Add("Total_F", GetType(Integer))
        dt.Columns.Add("Total_Final", GetType(Integer))
        dt.AcceptChanges()

        ' Orders the export by category name on its own, separately from however the grid is
        ' currently sorted.
        For Each dto In _LDTO.OrderBy(Function(x) x.Nome_Categoria)

            dt.Rows.Add(dto.Nome_Categoria, dto.Menos5Anos_M, dto.Menos5Anos_F,
                        dto.Ano59_M, dto.Ano59_F, dto.Ano1014_M, dto.Ano1014_F, dto.Ano1519_M, dto.Ano1519_F,
                        dto.Ano2024_M, dto.Ano2024_F, dto.Ano2529_M, dto.Ano2529_F, dto.Ano3034_M,
                        dto.Ano3034_F, dto.Ano3539_M, dto.Ano3539_F, dto.Mais40_M, dto.Mais40_F,
                        dto.Total_M, dto.Total_F, dto.Total_Total)

        Next
        ' Marks the added rows as Unchanged before they are converted.
        dt.AcceptChanges()

        ' Converts the table to Excel bytes and sends them to the client as a download named
        ' Balanco_Social_Q3.xls.
        SendFile(dt.ExportToNewByteArrayExcel(), "Balanco_Social_Q3.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        'Muda o Cursor
        Cursor = Cursors.Default

    End Sub

End Class
