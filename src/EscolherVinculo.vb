Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_

''' <summary>Asks for the bond (Vínculo) whose staff a report lists; "Todos" is 0.</summary>
Public Class EscolherVinculo
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents CmbVinculo As New ComboBox With {.Left = 80, .Top = 16, .Width = 300, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents BtImprimir As New Button With {.Left = 300, .Top = 52, .Width = 80, .Text = "Imprimir"}

    Event PodeImprimir(ByVal IDVinculo As Integer, ByVal NomeVinculo As String)

    Public Sub New()
        Text = "Escolher Vínculo"
        ClientSize = New Size(400, 90)
        Controls.AddRange({New Label With {.Left = 10, .Top = 19, .Width = 65, .Text = "Vínculo"}, CmbVinculo, BtImprimir})
    End Sub

    ''' <summary>The bonds of teachers (Docente) or of the other staff, for the school's region.</summary>
    Public Sub PopulateForm(ByVal Docente As Boolean)
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Descricao", GetType(String))
        ' The 0 row goes first and means every bond; a bond whose own key were 0 would be
        ' indistinguishable from it.
        Tabela.Rows.Add(0, "Todos")
        ' The Docente flag and two school settings from UserHelper pick the bonds; each supplies
        ' its key and its name.
        For Each v In New ComboBoxService().DaListaVinculos(Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola)
            Tabela.Rows.Add(v.PK_Vinculo, v.Vinculo)
        Next
        CmbVinculo.DataSource = Tabela.DefaultView
        CmbVinculo.DisplayMember = "Descricao"
        CmbVinculo.ValueMember = "ID"
        CmbVinculo.SelectedValue = 0
    End Sub

    Private Sub BtImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtImprimir.Click
        If CmbVinculo.SelectedItem Is Nothing Then
            MostraMessageBox("Impressões", "Não indicou o Vínculo")
            Exit Sub
        End If
        Close()
        RaiseEvent PodeImprimir(CInt(CmbVinculo.SelectedValue), CmbVinculo.GetItemText(CmbVinculo.SelectedItem))
    End Sub

End Class
