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
    ''' Stays an empty list until PopulateForm runs, so an export before that produces only the
    ''' header row.
    ''' </summary>
    Private _LDTO As New List(Of DTOMapaDGAEPQuadro1)

    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal DataCessacaoReferencia As Date)
        Dim eH, rH As Integer
        Dim ex, ind, term, ter, tot, totf, oute, totg, totGeral As Integer

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        DGPessoal.Clear()

        _LDTO = sBalSoc.GetMapaQ_1(UserHelper.IDDaEscola, Ano, Mes, DataCessacaoReferencia, _
                                   UserHelper.EscolaMultiMoeda)

        ' Totals are reset on every call, so calling PopulateForm again does not add to the
        ' previous figures.
        eH = 0
        rH = 0
        '----
        ex = 0
        ind = 0
        term = 0
        ter = 0
        tot = 0
        totf = 0
        oute = 0
        totg = 0
        totGeral = 0

        For Each l As DTOMapaDGAEPQuadro1 In _LDTO
          eH += l.Nomeacao_M
          rH += l.Nomeacao_F

          ex += l.QuadroCit_M
          ind += l.QuadroCit_F
          term += l.TermoCerto_M
          ter += l.TermoCerto_F
          tot += l.TermoIncerto_M
          totf += l.TermoIncerto_F
          oute += l.Total_M
          totg += l.Total_F
          totGeral += l.Total_Total
          '----
          DGPessoal.Rows.Add(New Object() {l.Nome_Categoria, l.Nomeacao_M, l.Nomeacao_F, l.QuadroCit_M, l.QuadroCit_F _
                                           , l.TermoCerto_M, l.TermoCerto_F, l.TermoIncerto_M, l.TermoIncerto_F, l.Total_M, l.Total_F, l.Total_Total})
          ' The row keeps its DTO in Tag so the double-click handler still finds the right staff
          ' list after the sort below reorders rows.
          DGPessoal.LastRow.Tag = l
        Next


        ' Sorting runs after all rows are added. The footer totals are sums, so row order does not
        ' affect them.
        DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

        txtNomeacaoM.Text = eH
        txtNomeacaoF.Text = rH

        txtCitM.Text = ex
        txtCitF.Text = ind
        txtTermoCertoM.Text = term
        txtTermoCertoF.Text = ter
        txtTermoIncertoM.Text = tot
        txtTermoIncertoF.Text = totf

        txtTotalM.Text = oute
        txtTotalF.Text = totg
        txtTotal.Text = totGeral

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub


    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) _
        Handles DGPessoal.CellDoubleClick
        If DGPessoal.CurrentRow IsNot Nothing Then
            ' Every row added by PopulateForm has a DTO in its Tag.
            Dim row As DTOMapaDGAEPQuadro1 = DGPessoal.CurrentRow.Tag

            Dim NewForm As New JRelFuncionarios
            NewForm.lPessoal = row.Lista_Pessoal
            NewForm.nomeCategoria = row.Nome_Categoria

            NewForm.PopulateForm()

            NewForm.ShowDialog()
        End If
    End Sub

    Private Sub btExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcel.Click
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim xTable As New DataTable

        ' Column order must match the value order passed to Rows.Add below. The QuadroCit fields
        ' go into the Tempo_Indeterminado columns.
        xTable.Columns.Add("Nome_Categoria", GetType(String))
        xTable.Columns.Add("Nomeacao_M", GetType(Integer))
        xTable.Columns.Add("Nomeacao_F", GetType(Integer))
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

        ' _LDTO is in service order, not grid order. Sorting by Nome_Categoria here makes the file
        ' match the sorted grid.
        For Each l As DTOMapaDGAEPQuadro1 In From x As DTOMapaDGAEPQuadro1 In _LDTO Order By x.Nome_Categoria Ascending
            xTable.Rows.Add(l.Nome_Categoria, l.Nomeacao_M, l.Nomeacao_F, l.QuadroCit_M, l.QuadroCit_F _
                            , l.TermoCerto_M, l.TermoCerto_F, l.TermoIncerto_M, l.TermoIncerto_F, l.Total_M, l.Total_F, l.Total_Total)
        Next
        xTable.AcceptChanges()
        SendFile(xTable.ExportToNewByteArrayExcel(), "Balanco_Social_Q1.xls", DownloadContentType.MsExcel)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

End Class
