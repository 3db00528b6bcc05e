' Lets the user pick a year from a combo filled from the time-of-service service and passes that
' year to whoever handles PodeImprimir. PopulateForm must run first to fill the combo. The print
' button disposes and closes the form before raising the event.
#Region "Imports"
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
#End Region

Public Class EscolherDadosPEDCex
    Inherits InovarMais.Core.Web.FormBase

#Region "Un. Ent."
    Event PodeImprimir(ByVal Ano As String)
#End Region

#Region "Serviço"
    Dim sT As New TempoServicoService
#End Region

#Region "PreencheCombo"
    Private Sub PreencheComboAnos()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(System.String))
        dt.Columns.Add("Descricao", GetType(System.String))
        dt.AcceptChanges()
        ' Each dictionary key becomes a row's ID and its value the text shown, in the dictionary's
        ' enumeration order.
        With sT.GetAnoDescricaoLogFaltasTempoServico
            For Each chave As String In .Keys
                dt.Rows.Add(chave, .Item(chave))
                dt.AcceptChanges()
            Next
        End With
        Me.CmbAno.DataSource = dt.DefaultView
        Me.CmbAno.DisplayMember = "Descricao"
        Me.CmbAno.ValueMember = "ID"
        Me.CmbAno.SelectedValue = ""
    End Sub
#End Region

#Region "PopulateForm"
    Public Sub PopulateForm()
        'Cursor
        Me.Cursor = Cursors.WaitCursor

        'Combos
        PreencheComboAnos()

        'Cursor
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Botões"
    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        ' This stays empty when nothing is selected, so handlers then receive an empty string
        ' rather than Nothing.
        Dim AnoSelected As String = ""
        If Not CmbAno.SelectedItem Is Nothing Then
            AnoSelected = Me.CmbAno.SelectedValue
        End If
        Me.Dispose()
        Me.Close()
        ' The year was read before disposal, so the event still carries it after the form has
        ' closed.
        RaiseEvent PodeImprimir(AnoSelected)
    End Sub
#End Region

End Class
