' Lets the user pick a date, which PopulateForm sets to today, and raises PodeImprimir with only
' its date part when print is clicked. The form stays open afterwards.
#Region "Imports"
Imports Gizmox.WebGUI.Forms
#End Region

Public Class EscolherData
    Inherits InovarMais.Core.Web.FormBase

#Region "Un. Ent."
    Event PodeImprimir(ByVal Dia As Date)
#End Region

#Region "PopulateForm"
    Public Sub PopulateForm()
        'Cursor
        Me.Cursor = Cursors.WaitCursor

        'Data
        MVData.Value = Date.Now

        'Cursor
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Botões"
    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtImprimir.Click
        RaiseEvent PodeImprimir(MVData.Value.Date)
    End Sub
#End Region

End Class
