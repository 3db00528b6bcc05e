Namespace Global.InovarServices.DALDTOs

    ''' <summary>A hit of a staff search, as JResultadosDaPesquisa lists it.</summary>
    Public Class DTOProcuraPessoal
        ''' <summary>
        ''' No parameterless constructor exists, so a hit can only be built with all five values;
        ''' the three strings have no "" default.
        ''' </summary>
        Public Property PK_Pessoal As Integer
        Public Property Processo As Integer
        Public Property Descricao As String
        Public Property Nome As String
        Public Property Docente As String

        Public Sub New(PK_Pessoal As Integer, Processo As Integer, Descricao As String, Nome As String, Docente As String)
            ' Me. is required because each parameter shares its property's name; the arguments
            ' follow declaration order.
            Me.PK_Pessoal = PK_Pessoal : Me.Processo = Processo : Me.Descricao = Descricao : Me.Nome = Nome : Me.Docente = Docente
        End Sub
    End Class

End Namespace
