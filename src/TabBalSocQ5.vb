' Shows staff counts per category, split by origin group (European Union, CPLP, others) and by
' male/female, in a grid with summed totals. It can also open a staff list for one category and
' export the rows to Excel. PopulateForm must run first. It loads _LDTO from the service, and both
' the double-click drill-down (through each row's Tag) and the export read that data.
Imports System.Data
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarMais.Core.Ext
Imports InovarMais.Core.Web.Pdf
Imports InovarServices.DALDTOsPESSOAL


Public Class TabBalSocQ5
  Inherits UserControlBase

  Private sBalSoc As New InovarServices.Pessoal.BalancoSocialService
  ''' <summary>
  ''' Holds the most recent PopulateForm result; before the first load it is empty, so the export
  ''' yields only column headers.
  ''' </summary>
  Private _LDTO As New List(Of DTOBalSocialQuadro5)


  Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
    Cursor = Cursors.WaitCursor
    DGPessoal.Clear()
    _LDTO = sBalSoc.GetMapaQ_5(UserHelper.IDDaEscola, Ano, Mes)

    Dim TotalM_Uniao As Integer = 0
    Dim TotalF_Uniao As Integer = 0
    Dim TotalM_CPLP As Integer = 0
    Dim TotalF_CPLP As Integer = 0
    Dim TotalM_Outros As Integer = 0
    Dim TotalF_Outros As Integer = 0
    Dim TotalM As Integer = 0
    Dim TotalF As Integer = 0
    Dim Total As Integer = 0

    ' The grand totals add each item's own Total fields as returned by the service rather than
    ' recomputing them from the origin columns.
    For Each item In _LDTO
      TotalM_Uniao += item.UniaoEuropeia_M
      TotalF_Uniao += item.UniaoEuropeia_F
      TotalM_CPLP += item.CPLP_M
      TotalF_CPLP += item.CPLP_F
      TotalM_Outros += item.Outros_M
      TotalF_Outros += item.Outros_F

      TotalM += item.Total_M
      TotalF += item.Total_F
      Total += item.Total_Total
      DGPessoal.Rows.Add(item.Nome_Categoria, item.UniaoEuropeia_M, item.UniaoEuropeia_F, item.CPLP_M, item.CPLP_F, item.Outros_M, item.Outros_F, item.Total_M, item.Total_F, item.Total_Total)
      ' The row keeps its DTO in Tag so the link survives the sort below and any later user
      ' sorting.
      DGPessoal.LastRow.Tag = item
    Next
    DGPessoal.Sort(DGPessoal.Columns(dgtCargo.Name), System.ComponentModel.ListSortDirection.Ascending)

    txtUniaoM.Text = TotalM_Uniao
    txtUniaoF.Text = TotalF_Uniao
    txtCPLPM.Text = TotalM_CPLP
    txtCPLPF.Text = TotalF_CPLP
    txtOutroM.Text = TotalM_Outros
    txtOutroF.Text = TotalF_Outros
    txtTotalM.Text = TotalM
    txtTotalF.Text = TotalF
    txtTotal.Text = Total

    Cursor = Cursors.Default
  End Sub


  Private Sub DGPessoal_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick
    Dim f As DTOBalSocialQuadro5
    If DGPessoal.CurrentRow IsNot Nothing Then
      ' Tag is the DTO set in PopulateForm, so this relies on every grid row having been added
      ' there.
      f = DGPessoal.CurrentRow.Tag

      Dim frm As New JRelFuncionarios()
      ' Both properties must be set before frm.PopulateForm runs, since that call is what builds
      ' the dialog's contents.
      frm.lPessoal = f.Lista_Pessoal
      frm.nomeCategoria = f.Nome_Categoria

      frm.PopulateForm()
      frm.ShowDialog()
    End If
  End Sub

  Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
    Cursor = Cursors.WaitCursor

    Dim dt As New DataTable
    dt.Columns.Add("Nome_Categoria", GetType(String))

    dt.Columns.Add("UniaoEuropeia_M", GetType(Integer))
    dt.Columns.Add("UniaoEuropeia_F", GetType(Integer))
    dt.Columns.Add("CPLP_M", GetType(Integer))
    dt.Columns.Add("CPLP_F", GetType(Integer))
    dt.Columns.Add("Outros_M", GetType(Integer))
    dt.Columns.Add("Outros_F", GetType(Integer))
    dt.Columns.Add("Total_M", GetType(Integer))
    dt.Columns.Add("Total_F", GetType(Integer))
    ' Named Total_Final here, but it receives each item's Total_Total value.
    dt.Columns.Add("Total_Final", GetType(Integer))
    dt.AcceptChanges()

    ' Reads _LDTO rather than the grid, so rows are ordered by category name regardless of how the
    ' user sorted the grid.
    For Each it In (From x In _LDTO Order By x.Nome_Categoria)
      dt.Rows.Add(it.Nome_Categoria,
                  it.UniaoEuropeia_M, it.UniaoEuropeia_F,
                  it.CPLP_M, it.CPLP_F,
                  it.Outros_M, it.Outros_F,
                  it.Total_M, it.Total_F, it.Total_Total)
    Next

    SendFile(dt.ExportToNewByteArrayExcel(), "Balanco_Social_Q5.xls", DownloadContentType.Excel)

    Cursor = Cursors.Default
  End Sub

End Class
