' Hosts tabbed user-management panels: PopulateForm fills the first panel, and every other panel
' is filled only when its tab is selected. The Inicio flag keeps the tab-change handler idle while
' PopulateForm resets the selection.
Imports i9.Services.Web.UI
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports i9.Services


Public Class MenuGestaoUtilizadores
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Stays True while PopulateForm runs, so its own tab reset does not reload a panel.
    ''' </summary>
    Dim Inicio As Boolean = True



#Region "Populate"


    Sub PopulateForm()
        Inicio = True
        TabUtilizadores.SelectedIndex = 0
        GestaoUtilizadores1.PopulateForm()
        ' Non-administrators lose the access and user-change tabs; the cycle-director tab is
        ' hidden for everyone.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador Then
            tabAcessos.Hide()
            tabAcessosUtil.Hide()
            tabAlteracaoUtilizador.Hide()
        End If
        tabDiretorCiclo.Hide()

        preencheBarraImpressoes()
        Inicio = False
    End Sub

    Private Sub TabUtilizadores_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles TabUtilizadores.SelectedIndexChanged
        If Not Inicio Then
            Me.Populatetabs()
            preencheBarraImpressoes()
        End If
        
    End Sub

#Region "Populate UserControls Associados"
    Private Sub Populatetabs()

        ' Chooses the panel by the selected tab's name; the management tab needs nothing here
        ' because PopulateForm already filled it.
        Select Case TabUtilizadores.SelectedItem.Name
            Case tabGestaoUtilizadores.Name

            Case tabAcessos.Name
                AcessoMenus1.PopulateForm()
            Case tabAcessosUtil.Name
                MenuControloAcessos1.PopulateForm()
            Case tabDiretorCiclo.Name
                MenuDiretorCiclo1.PopulateForm()
            Case tabAlteracaoUtilizador.Name
                MenuAlteracaoUtilizadores1.PopulateForm()
        End Select
    End Sub
#End Region

#End Region

   
    Private Sub preencheBarraImpressoes()
    End Sub

End Class
