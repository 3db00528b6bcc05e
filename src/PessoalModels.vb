' Response envelopes: a generic one pairs a payload with a success flag and a message through two
' factories, and a plain one carries a Nancy HTTP status instead of a payload.
#Region " Base "


Public Class ApiResponses(Of T)

  Public Property Data As T

  Public Property Message As String

  Public Property OK As Boolean

  ''' <summary>
  ''' Leaves Message as Nothing; only FromError sets it.
  ''' </summary>
  Public Shared Function FromValid(d As T) As ApiResponses(Of T)


    Return New ApiResponses(Of T) With {.Data = d, .OK = True}

  End Function

  Public Shared Function FromError(d As T, erro As String) As ApiResponses(Of T)

    Return New ApiResponses(Of T) With {.Data = d, .OK = False, .Message = erro}

  End Function

End Class

Public Class ApiResponse

  Public Property OK As Boolean

  Public Property StatusCode As Nancy.HttpStatusCode

  Public Property Message As String

End Class

#End Region
