' Loads one year and month of staff counts per category, shows them in a grid with column totals,
' and lets the user drill into or export those figures. PopulateForm fetches the list into _LDTO,
' fills the grid and sums each count column into the text boxes. A double-click on a grid row
' opens a dialog for that row's category, and the Excel button rebuilds a table from _LDTO. Both
' of these read data that PopulateForm loaded, so it has to run first; until then the export has
' only column headers.
Imports System.Web
Imports InovarMais.Core.Web.UserControlBase
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOsPESSOAL

Imports InovarServices.Pessoal

Imports Gizmox.WebGUI.Forms


Public Class TabBalSocQ1
    Inherits InovarMais.Core.Web.UserControlBase

    Private sBalSoc As New BalancoSocialService
    ''' <summary>
    ''' Starts as an empty list and is replaced on every PopulateForm call; the Excel export reads
    ''' it rather than the grid.
    ''' </summary>
    Private _LDTO As New List(Of DTOMapaDGAEPQuadro1)

    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal DataCessacaoReferencia As Date)
        Dim nomeacaoM, nomeacaoF As Integer
        Dim citM, citF, termoCertoM, termoCertoF, termoIncertoM, termoIncertoF, totalM, totalF, totGeral As Integer

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        DGPessoal.Clear()

        _LDTO = sBalSoc.GetMapaQ_1(UserHelper.IDDaEscola, Ano, Mes, DataCessacaoReferencia, _
                                   UserHelper.EscolaMultiMoeda)

        nomeacaoM = 0
        nomeacaoF = 0
        '----
        citM = 0
        citF = 0
        termoCertoM = 0
        termoCertoF = 0
        termoIncertoM = 0
        termoIncertoF = 0
        totalM = 0
        totalF = 0
        totGeral = 0

        ' Each category's counts are added into running sums, so two categories with Nomeacao_M of
        ' 3 and 5 put 8 in txtNomeacaoM. totGeral adds each row's Total_Total instead of adding
        ' totalM and totalF.
        For Each l As DTOMapaDGAEPQuadro1 In _LDTO
          nomeacaoM += l.Nomeacao_M
          nomeacaoF += l.Nomeacao_F

          citM += l.QuadroCit_M
          citF += l.QuadroCit_F
          termoCertoM += l.TermoCerto_M
          termoCertoF += l.TermoCerto_F
          termoIncertoM += l.TermoIncerto_M
          termoIncertoF += l.TermoIncerto_F
          totalM += l.Total_M
          totalF += l.Total_F
          totGeral += l.Total_Total
          '----
          DGPessoal.Rows.Add(New Object() {l.Nome_Categoria, l.Nomeacao_M, l.Nomeacao_F, l.QuadroCit_M, l.QuadroCit_F _
                                           , l.TermoCerto_M, l.TermoCerto_F, l.TermoIncerto_M, l.TermoIncerto_F, l.Total_M, l.Total_F, l.Total_Total})
          ' The DTO is kept on the row so the double-click handler can read it back after sorting
          ' has changed the row order.
          DGPessoal.LastRow.Tag = l
        Next


        ' Sorting runs after every row has been added, and each row keeps its Tag.
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        ' The Integer sums are converted to text implicitly when assigned.
        txtNomeacaoM.Text = nomeacaoM
        txtNomeacaoF.Text = nomeacaoF

        txtCitM.Text = citM
        txtCitF.Text = citF
        txtTermoCertoM.Text = termoCertoM
        txtTermoCertoF.Text = termoCertoF
        txtTermoIncertoM.Text = termoIncertoM
        txtTermoIncertoF.Text = termoIncertoF

        txtTotalM.Text = totalM
        txtTotalF.Text = totalF
        txtTotal.Text = totGeral

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub


    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) _
        Handles DGPessoal.CellDoubleClick
        If DGPessoal.CurrentRow IsNot Nothing Then
            ' The Tag set in PopulateForm gives this row's category name and staff list to the
            ' dialog.
            Dim row As DTOMapaDGAEPQuadro1 = DGPessoal.CurrentRow.Tag

            Dim NewForm As New JRelFuncionarios
            NewForm.lPessoal = row.Lista_Pessoal
            NewForm.nomeCategoria = row.Nome_Categoria

            ' The dialog is filled before it is shown, so it opens with the category's staff
            ' already listed.
            NewForm.PopulateForm()

            NewForm.ShowDialog()
        End If
    End Sub

    Private Sub btExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcel.Click
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim xTable As New DataTable

        xTable.Columns.Add("Nome_Categoria", GetType(String))
        xTable.Columns.Add("Nomeacao_M", GetType(Integer))
        xTable.Columns.Add("Nomeacao_F", GetType(Integer))
        ' These two columns hold the QuadroCit counts, exported under the Tempo_Indeterminado
        ' headers.
        xTable.Columns.Add("Tempo_Indeterminado_M", GetType(Integer))
        xTable.Columns.Add("Tempo_Indeterminado_F", GetType(Integer))
        xTable.Columns.Add("Termo_Certo_M", GetType(Integer))
        xTable.Columns.Add("Termo_Certo_F", GetType(Integer))
        xTable.Columns.Add("Termo_Incerto_M", GetType(Integer))
        xTable.Columns.Add("Termo_Incerto_F", GetType(Integer))
        xTable.Columns.Add("Total_M", GetType(Integer))
        xTable.Columns.Add("Total_F", GetType(Integer))
        xTable.Columns.Add("Total_Final", GetType(Integer))
        xTable.AcceptChanges()

        ' Rows are ordered by Nome_Categoria here, independently of any sorting done in the grid.
        For Each l As DTOMapaDGAEPQuadro1 In From x As DTOMapaDGAEPQuadro1 In _LDTO Order By x.Nome_Categoria Ascending
            xTable.Rows.Add(l.Nome_Categoria, l.Nomeacao_M, l.Nomeacao_F, l.QuadroCit_M, l.QuadroCit_F _
                            , l.TermoCerto_M, l.TermoCerto_F, l.TermoIncerto_M, l.TermoIncerto_F, l.Total_M, l.Total_F, l.Total_Total)
        Next
        xTable.AcceptChanges()
        ' The table is converted to an Excel byte array and sent to the user as an .xls download.
        SendFile(xTable.ExportToNewByteArrayExcel(), "Balanco_Social_Q1.xls", DownloadContentType.MsExcel)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

End Class
