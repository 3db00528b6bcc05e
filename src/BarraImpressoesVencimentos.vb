' Toolbar control that shows only the report buttons named in the list given to Populate and hides
' the rest. Its other button passes this control's controls to PrintHelper to list the reports.
Imports System.ServiceModel.Description
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

Public Class BarraImpressoesVencimentos
    Inherits UserControlBase

    Dim FilterReports As New List(Of String)

    Sub New()

        ' Chamada necessária para o Windows Form Designer.
        InitializeComponent()

    End Sub


    Public Sub Populate(ByVal ListaReports As List(Of String))

        FilterReports = ListaReports


        For Each Ctl As Control In FlowLayoutPanel1.Controls
            ' Only controls implementing IAmReportButton are changed, and List.Contains compares
            ' names case-sensitively.
            If GetType(IAmReportButton).IsAssignableFrom(Ctl.GetType) Then
                If ListaReports.Contains(Ctl.Name) Then
                    Ctl.Visible = True
                Else
                    Ctl.Visible = False
                End If
            End If
        Next
    End Sub

    Private Sub btListagemReports_Click(sender As Object, e As EventArgs) Handles btListagemReports.Click
        PrintHelper.ListagemRelatorios(Controls, Nothing)
    End Sub
End Class
