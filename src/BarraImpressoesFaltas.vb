' Absence-printing toolbar: Populate hides PE141 for teacher and non-teaching auxiliary users, and
' the listing button hands this control's child controls to PrintHelper.ListagemRelatorios.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms

Public Class BarraImpressoesFaltas
    Inherits UserControlBase

    Public Sub Populate()
        If UserHelper.TipoUtilizadorProgramaProfessor Then
            Me.PE141.Visible = False
        End If

        If UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Then
            Me.PE141.Visible = False
        End If
    End Sub

    Private Sub btListagemReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btListagemReports.Click
        PrintHelper.ListagemRelatorios(Me.Controls, Nothing)
    End Sub
End Class
