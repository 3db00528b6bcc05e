' Gives this user control the two fixed strings its IConfigureAccess implementation requires: a
' group and a descriptive name.
Imports InovarServices

Partial Public Class MenuFolhas
    Inherits InovarMais.Core.Web.UserControlBase

    Implements IConfigureAccess

    ''' <summary>
    ''' Both properties return literals, so every instance of the control reports the same values.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Folhas de Vencimento"
        End Get
    End Property

End Class
