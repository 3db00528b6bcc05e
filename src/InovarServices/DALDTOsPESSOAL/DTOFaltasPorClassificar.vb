Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A teacher's notice (with its record, if any) waiting for the cycle director's classification.</summary>
    Public Class DTOFaltasPorClassificar
        Public Property _FKPessoal As Integer
        Public Property _NumeroProcesso As Integer
        Public Property _NomeFuncionario As String
        Public Property _FKComunicacaoFalta As Integer
        Public Property _FKFaltaFuncionario As Integer
        Public Property _dtoComunicacaoFalta As DALDTOs.DTOComunicacaoFaltas
        Public Property _dtoFaltaFuncionario As DALDTOs.DTORegistoFaltasFuncionario
        Public Property _ldtoComunicacaoFaltaDisciplinas As New List(Of DTOComunicacaoFaltaDisciplina)
    End Class

End Namespace
