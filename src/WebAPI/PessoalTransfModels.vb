' Data shapes for school transfer web calls: a result that lists schools with code, name, app
' number and URL, a search filter by code, name and apps, and payloads for processing a transfer
' with raw bytes or a request with NIF and text.
Namespace WebAPI
  Public Class ResultEscolaTransf

    Public Property Message As String
    Public Property Data As List(Of SchoolData)

    Public Class SchoolData

      Public Property CodMISI As String
      Public Property SchoolName As String
      Public Property App As Integer
      Public Property URL As String

    End Class

  End Class

  Public Class SearchInfoEscolaTransf
    Public Property codMISI As String
    Public Property schoolName As String
    Public Property apps As List(Of Apps)
  End Class

  ''' <summary>
  ''' Members carry explicit values 4 and 16 rather than sequential ones, so reordering them keeps
  ''' their numbers.
  ''' </summary>
  Public Enum Apps

    Alunos = 4
    Pessoal = 16

  End Enum

  Public Class ProcessTransfData

    Public Property CodMISI As String
    Public Property SchoolName As String
    Public Property Funcionario As String
    Public Property Observacaoes As String
    Public Property Dados As Byte()

  End Class

  Public Class ProcessPedidoTransfData

    Public Property CodMISI As String

    Public Property SchoolName As String

    Public Property NIF As String

    Public Property Texto As String

  End Class
End Namespace
