Namespace Global.InovarServices.DALDTOs

    ''' <summary>The frozen-time recovery figures of a staff record (TabTempoServico).</summary>
    Public Class DTOPessoalTempoServRecuperacao
        Public Property PK_PessoalTempoServRecuperacao As Integer
    End Class

End Namespace
