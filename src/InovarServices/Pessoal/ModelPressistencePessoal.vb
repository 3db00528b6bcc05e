Imports System.IO
Imports System.Runtime.Serialization.Json

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The master list of profile accesses kept in a JSON file beside the program, so that a
    ''' database that lacks an entry gets the rights last saved for it.
    ''' </summary>
    Public NotInheritable Class ModelPressistencePessoal

        Private Shared ReadOnly Serializador As New DataContractJsonSerializer(GetType(List(Of DALDTOs.configuracaodeAcesso)))

        Public Shared ReadOnly Property Ficheiro As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AcessosPerfis.json")

        ''' <summary>The list last saved; an empty list when there is no file yet.</summary>
        Public Shared Function DesserializeModel() As List(Of DALDTOs.configuracaodeAcesso)
            If Not File.Exists(Ficheiro) Then Return New List(Of DALDTOs.configuracaodeAcesso)
            Using fs = File.OpenRead(Ficheiro)
                Return DirectCast(Serializador.ReadObject(fs), List(Of DALDTOs.configuracaodeAcesso))
            End Using
        End Function

        Public Shared Sub SerializeModel(lista As List(Of DALDTOs.configuracaodeAcesso))
            Using fs = File.Create(Ficheiro)
                Serializador.WriteObject(fs, lista)
            End Using
        End Sub

    End Class

End Namespace
