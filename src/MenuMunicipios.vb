' Hosts the municipality data-export tabs and gives the access configuration its group and display
' name. PopulateForm loads the first sub-menu, and selecting the Vencimentos tab loads that one on
' demand.
Imports InovarServices

Public Class MenuMunicipios
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess
    ''' <summary>
    ''' While True, tab changes load nothing. It starts True, so selections made before PopulateForm
    ''' are ignored.
    ''' </summary>
    Dim Inicio As Boolean = True
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados » Municipio"
        End Get
    End Property

    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Sub PopulateForm()
        ' Raised before loading, so tab events fired during it are skipped.
        Inicio = True
        MenuFuncionariosMunicipios1.PopulateForm()
        Inicio = False
    End Sub

    Private Sub TabP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabP.SelectedIndexChanged

        If Inicio = False Then
            ' Only this tab loads on selection, and it reloads every time it is chosen.
            If TabP.SelectedItem.Name = tabVencimentos.Name Then
                MenuMunicipioVenc1.PopulateForm()
            End If

        End If
    End Sub
    Private Function DaVisibilidadeTab(nomeMenu As String, nomeSubMenu As String) As Boolean
        ' Reads Visivel from the first profile entry whose parent menu and sub-menu both match.
        Return UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = nomeMenu AndAlso
                                                          x.DescSubMenu = nomeSubMenu).Visivel

    End Function

End Class
