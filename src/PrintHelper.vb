' Gathers the report buttons on a form and lists them in a ListaRelatorios dialog.
' ListagemRelatorios calls DadosLista, which hands each top-level control that has children to
' MaisDados. MaisDados turns each enabled, visible IAmReportButton among those children into a
' Relatorio.
Imports Gizmox.WebGUI.Forms
Imports GarvoVan.V1.Models

Public Class PrintHelper
    Inherits InovarMais.Core.Web.FormBase

    Friend Shared Sub ListagemRelatorios(ByVal crtl As Control.ControlCollection, Optional ByVal filter As List(Of String) = Nothing)
        Dim rlts = DadosLista(crtl)
        ' An empty result calls MostraMessageBox and returns without opening the dialog.
        If rlts.Count = 0 Then MostraMessageBox("Impressões", "Não existem relatórios para visualizar.") : Return

        Dim lista As New ListaRelatorios With {.Lista = rlts}
        ' A Nothing filter is replaced by an empty list before PopulateForm.
        lista.PopulateForm(If(filter IsNot Nothing, filter, New List(Of String)))
        lista.ShowDialog()
    End Sub

    Friend Shared Function DadosLista(ByVal crtl As Control.ControlCollection) As List(Of Relatorio)
        Dim rlts As New List(Of Relatorio)
        Try
            For Each c As Control In crtl
                ' Only controls one level below the collection are scanned; buttons sitting
                ' directly in it, or nested deeper, are not reached.
                If c.HasChildren Then
                    rlts.AddRange(MaisDados(c))
                End If
            Next
        Catch ex As Exception
            ' Any exception stops the scan, and the reports gathered so far are still returned.
            MostraMessageBox("Impressões", "Não foi possivel carregar o(s) relatório(s).")
        End Try
        Return rlts
    End Function

    Friend Shared Function MaisDados(ByVal crtl As Control) As List(Of Relatorio)
        Dim rlts As New List(Of Relatorio)
        For Each c As Control In crtl.Controls
            If GetType(IAmReportButton).IsAssignableFrom(c.GetType) AndAlso c.Enabled AndAlso c.Visible Then
                Dim tmp As IAmReportButton = CType(c, IAmReportButton)
                Dim tmpReduzido As String = Trim("(" & tmp.NomeReduzidoRelatorio & ")")
                ' Removes the bracketed short name from the long one: short name R1 and long name
                ' Mapa (R1) give Mapa, with its trailing space kept.
                Dim tmpExtenso As String = If(tmp.NomeExtensoRelatorio.Contains(tmpReduzido), Replace(tmp.NomeExtensoRelatorio, tmpReduzido, ""), tmp.NomeExtensoRelatorio)
                rlts.Add(New Relatorio(tmp.NomeReduzidoRelatorio, tmpExtenso, tmp, c.GetType, tmp.SensivelRGPD))
            End If
        Next
        Return rlts
    End Function

End Class
