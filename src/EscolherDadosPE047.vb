' Lists the allowance entries used in the school's salary sheets for a year as grid rows with a
' print tick, and offers three funding-source checkboxes. PopulateForm must run first: it fills
' the grid, keeps year and month, and labels the checkboxes. On print, the ticked rows' DTOs and
' the ticked funding codes are gathered. If either list is empty, a message is shown; otherwise
' the form closes and raises PodeImprimir.
Imports InovarServices

Public Class EscolherDadosPE047
    Inherits InovarMais.Core.Web.FormBase

    Private Sub PreencheRubricas(Ano As Int32)
        Dim lrubricas As List(Of DALDTOs.DTOVencimentoAbono)
        Dim BOLista As New InovarServices.Pessoal.UtilVencimentosFolhas
        lrubricas = BOLista.GetRubricasUsadasFolhasVencimentos(UserHelper.IDDaEscola, Ano)
        For Each Rubrica As DALDTOs.DTOVencimentoAbono In lrubricas
            ' The third cell, False, starts each row unticked in the print column.
            DGListaProfessores.Rows.Add(New Object() {Rubrica.Classificacao_Economica, Rubrica.Nome_Abono, False})
            ' The row keeps its DTO so the print handler can return it without querying again.
            DGListaProfessores.LastRow.Tag = Rubrica
        Next

    End Sub

    ''' <summary>
    ''' These stay 0 until PopulateForm runs, and the print handler recomputes funding codes from
    ''' them.
    ''' </summary>
    Private _Ano As Int32 = 0
    Private _Mes As Int32 = 0
    Public Sub PopulateForm(Ano As Int32, Mes As Int32)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Rows are appended to whatever the grid already holds.
        PreencheRubricas(Ano)
        _Ano = Ano
        _Mes = Mes

        chkFF111.Text = "FF " & InovarServices.GLOBAL_.FFService.GetFF_111(Ano, "")
        ToolTip1.SetToolTip(chkFF111, "Fonte Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_111(Ano, ""))
        chkFF123.Text = "FF " & InovarServices.GLOBAL_.FFService.GetFF_123(Ano, Mes, "")
        ToolTip1.SetToolTip(chkFF123, "Fonte Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_123(Ano, Mes, ""))
        chkFF242.Text = "FF " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(Ano)
        ToolTip1.SetToolTip(chkFF242, "Fonte Financiamento " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(Ano))
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        For Each Linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
            ' Overwrites every row's tick, including ones changed by hand.
            Linha.Cells(dgtImprimir.Name).Value = chkTodos.Checked
        Next
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim LF As New List(Of Int32)
        Dim LR As New List(Of DALDTOs.DTOVencimentoAbono)
        For Each Linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaProfessores.Rows
            If CBool(Linha.Cells(dgtImprimir.Name).Value) Then
                LR.Add(DirectCast(Linha.Tag, DALDTOs.DTOVencimentoAbono))
            End If
        Next

        'Adicionar as Fontes de Financiamento
        If chkFF111.Checked Then
            ' Funding codes are recomputed from the stored year and month, not read from the
            ' checkbox labels.
            LF.Add(InovarServices.GLOBAL_.FFService.GetFF_111(_Ano, ""))
        End If
        If chkFF123.Checked Then
            LF.Add(InovarServices.GLOBAL_.FFService.GetFF_123(_Ano, _Mes, ""))
        End If
        If chkFF242.Checked Then
            LF.Add(InovarServices.Pessoal.UtilVencimentosService.GetFF242(_Ano))
        End If
        ' Entries are checked first, so when both lists are empty only this message shows.
        If LR.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não indicou nenhuma Rubrica")
            Exit Sub
        End If
        If LF.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não indicou nenhuma Fonte de Financiamento")
            Exit Sub
        End If
        Me.Dispose()
        Me.Close()
        RaiseEvent PodeImprimir(LR, LF)
    End Sub

    ''' <summary>
    ''' The funding list holds codes in 111, 123, 242 order, for those ticked.
    ''' </summary>
    Public Event PodeImprimir(LRubricas As List(Of DALDTOs.DTOVencimentoAbono), ListaFF As List(Of Int32))
End Class
