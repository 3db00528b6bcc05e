' Hosts two sub-menus, mnIgefe and mnIgefeSepa, and supplies the group and descriptive name
' required by IConfigureAccess. PopulateForm refreshes both sub-menus in order while the wait
' cursor shows.
Imports InovarServices.DALDTOsPESSOAL
Imports InovarDal.DALDTOsPESSOAL
Imports Gizmox.WebGUI.Forms
Imports i9.Services
Public Class MenuIGEFE_V2
    Implements InovarServices.IConfigureAccess

    Private Inicio As Boolean = True

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Exportação Dados » Requisição Fundos"
        End Get
    End Property

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Inicio stays True only while the two sub-menus repopulate, and is cleared once both have
        ' finished.
        Inicio = True

        mnIgefe.PopulateForm()
        mnIgefeSepa.PopulateForm()

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

End Class
