' Serves a school's logo image as a database resource. The school id given to the constructor is
' stored as a string qualifier. GetDataReader converts that qualifier back to an integer and
' returns the image service's reader for it.
Imports System.Data

Public Class DBFileResourceHandleLogotipoEscola
    Inherits Gizmox.WebGUI.Common.Resources.DatabaseResourceHandle

    Private ServicoImagens As InovarServices.Pessoal.ImagensService

    Public Sub New()
        ServicoImagens = New InovarServices.Pessoal.ImagensService()
    End Sub
    Public Sub New(ByVal IdEscola As Integer)
        MyBase.New(IdEscola.ToString())
        ServicoImagens = New InovarServices.Pessoal.ImagensService()
    End Sub

    Protected Overrides Function GetConnection() As IDbConnection

        Return New MySqlConnector.MySqlConnection(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Ident)
    End Function

    Protected Overrides Function GetDataReader(ByVal connection As IDbConnection, ByVal qualifier As String) As IDataReader

        ' The connection argument is not used here. A qualifier that is not numeric makes CType
        ' throw.
        Return ServicoImagens.DaFotoLogotipoEscola(CType(qualifier, Integer))

    End Function

    Protected Overrides ReadOnly Property UseAuthentication() As Boolean
        Get
            Return False
        End Get
    End Property


End Class
