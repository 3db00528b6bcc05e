' Serves a staff member's photo as a web resource: the member's id goes to the base as text and
' comes back as the qualifier that GetDataReader turns into an integer for the images service.
Imports System.Data

''' <summary>A staff member's photo, read from the images database by the member's id.</summary>
Public Class DBFileResourceHandle
    Inherits Gizmox.WebGUI.Common.Resources.DatabaseResourceHandle

    Private ServicoImagens As InovarServices.Pessoal.ImagensService

    Public Sub New(ByVal IdPessoal As Integer)
        MyBase.New(IdPessoal.ToString())
        ServicoImagens = New InovarServices.Pessoal.ImagensService()
    End Sub

    Protected Overrides Function GetConnection() As IDbConnection
        Return New MySqlConnector.MySqlConnection(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident)
    End Function

    Protected Overrides Function GetDataReader(ByVal connection As IDbConnection, ByVal qualifier As String) As IDataReader
        ' The qualifier is the id's own text, as the constructor passes it, so it converts back to
        ' the same integer; text that is not a whole number makes CType throw.
        Return ServicoImagens.DaFotoPessoal(CType(qualifier, Integer))
    End Function

    Protected Overrides ReadOnly Property UseAuthentication() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
