Namespace Global.InovarServices.DALDTOs

    ''' <summary>A whole staff record as PessoalService.LeDadosFuncionarioIdentificacao reads it, one part per tab.</summary>
    Public Class DTOLeFuncionario
        ''' <summary>
        ''' Every part is created with New when the object is built, so none is Nothing on a fresh
        ''' record and each tab's data can be filled in place. Assigning a property replaces that
        ''' whole part.
        ''' </summary>
        Public Property DTO_DadosFuncIdentificacao As New DTODadosFuncIdentificacao
        Public Property DTO_DadosFuncFiscaisBancarios As New DTODadosFuncFiscaisBancarios
        Public Property DTO_DadosFuncSitProfissional As New DTODadosFuncSitProfissional
        Public Property DTO_DadosFuncActivProfissional As New DTODadosFuncActivProfissional
        Public Property DTO_DadosFuncCessacaoFuncoes As New DTODadosFuncCessacaoFuncoes
        Public Property DTO_DadosFuncSubFamiliar As New DTOPessoalSubsidioFamiliar
        Public Property _DtoMaterialEscola As New DTOPessoalMaterialEscola
        Public Property _DTOPessoalTempoServRecuperacao As New DTOPessoalTempoServRecuperacao
    End Class

End Namespace
