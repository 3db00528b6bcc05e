Namespace Global.InovarServices.DALDTOs

    ''' <summary>A line of a staff list: process number, name, S/N teacher, NIF, the ID document in Campo_Extra.</summary>
    Public Class DTOListaPessoal
        Public Property PK_Pessoal As Integer
        Public Property NumProcesso As Integer
        Public Property Nome As String = ""
        Public Property Docente As String = ""
        Public Property NIF_Funcionario As String = ""
        Public Property Campo_Extra As String = ""
        Public Property E_Mail As String = ""
        Public Property _EmailInstitucional As String = ""
        Public Property _FuncionarioAtivo As Boolean
        Public Property _CampoExtra2 As Boolean
        Public Property _ImportarRegisto As Object
        Public Property _NomeDiretorCiclo As String = ""
        Public Property _NomeDocente As String = ""
    End Class

End Namespace
