Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>For the salary sheet chosen in the sheets menu: Excel, the teaching groups to print apart (none: the whole sheet) and who checked it.</summary>
Public Class EscolherFolhaVenc
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Heading showing which sheet is being printed.
    ''' </summary>
    Private ReadOnly LblFolha As New Label With {.Left = 10, .Top = 10, .Width = 360}
    Friend WithEvents LstGrupos As New CheckedListBox With {.Left = 10, .Top = 36, .Width = 360, .Height = 160, .CheckOnClick = True}
    Friend WithEvents TxtConferidoPor As New TextBox With {.Left = 100, .Top = 204, .Width = 270}
    Friend WithEvents ChkExcel As New CheckBox With {.Left = 10, .Top = 236, .Width = 100, .Text = "Excel"}
    Friend WithEvents BtImprimir As New Button With {.Left = 290, .Top = 236, .Width = 80, .Text = "Imprimir"}
    ''' <summary>
    ''' Groups in list order, so checked index i stands for _Grupos(i).
    ''' </summary>
    Private _Grupos As List(Of DTOGrupoDocencia)

    Event PodeImprimir(ByVal Folha As DTOFolhaVencimentos, ByVal ImpExcel As Boolean, ByVal LGrupoDocencia As List(Of DTOGrupoDocencia), ByVal ConferidoPor As String)

    Public Sub New()
        Text = "Folha de Vencimentos"
        ClientSize = New Size(380, 270)
        Controls.AddRange({LblFolha, LstGrupos, New Label With {.Left = 10, .Top = 207, .Width = 85, .Text = "Conferido por"}, TxtConferidoPor, ChkExcel, BtImprimir})
    End Sub

    Public Sub PopulateForm()
        ' The sheet comes from ReportingHelper, which must hold it before this form is filled. The
        ' heading shows its number, month/year and financing source.
        Dim Folha = ReportingHelper.Reporting_Folha_Vencimentos
        LblFolha.Text = "Folha " & Folha.Numero_Folha & " - " & Folha.Mes_Folha & "/" & Folha.Ano_Folha & " (FF " & Folha.Fonte_Financiamento & ")"
        ' Teaching groups of the year active in the session.
        _Grupos = New ComboBoxService().DaListaCodigosGrupo(UserHelper.AnoCivilAtivoNaSessao).ToList
        LstGrupos.Items.Clear()
        For Each g In _Grupos
            LstGrupos.Items.Add(g.CodGrupo & " - " & g.DescricaoGrupo)
        Next
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        ' No group ticked gives an empty list.
        Dim Grupos = LstGrupos.CheckedIndices.Cast(Of Integer).Select(Function(i) _Grupos(i)).ToList
        Close()
        ' The sheet is read from ReportingHelper again at click time rather than kept from
        ' PopulateForm. ConferidoPor goes as typed, empty if left blank.
        RaiseEvent PodeImprimir(ReportingHelper.Reporting_Folha_Vencimentos, ChkExcel.Checked, Grupos, TxtConferidoPor.Text)
    End Sub

End Class
