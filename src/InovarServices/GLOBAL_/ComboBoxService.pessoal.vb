Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ComboBoxService

        Public Function DaListaEstadosCivis() As List(Of DTOEstadosCivis)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_EstadoCivil, Descricao, COALESCE(DescricaoExtra, '') FROM EstadosCivis ORDER BY PK_EstadoCivil").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOEstadosCivis With {.PK_EstadoCivil = CInt(r(0)), .Descricao = CStr(r(1)), ._DescricaoExtra = CStr(r(2))}).ToList()
        End Function

        Public Function DaListaTipoIdentificacao() As List(Of DTOTipoIdentificacao)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_ME_TipoIdentificacao, Descricao FROM ME_TipoIdentificacao ORDER BY Descricao").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOTipoIdentificacao With {.PK_ME_TipoIdentificacao = CInt(r(0)), .Descricao = CStr(r(1))}).ToList()
        End Function

        Public Function DaListaArquivosIdentificacao() As List(Of DTOArquivoIdentificacao)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Arquivo, Arquivo FROM ArquivosIdentificacao ORDER BY Arquivo").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOArquivoIdentificacao With {.PK_Arquivo = CInt(r(0)), .Arquivo = CStr(r(1))}).ToList()
        End Function

        Public Function DaListaNacionalidades() As List(Of DTONacionalidade)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Nacionalidade, Nacionalidade FROM Nacionalidades ORDER BY Nacionalidade").Rows.Cast(Of DataRow).
                Select(Function(r) New DTONacionalidade With {.PK_Nacionalidade = CInt(r(0)), .Nacionalidade = CStr(r(1))}).ToList()
        End Function

        ''' <summary>The bonds of teachers (Docente) or of non-teaching staff, named as on the mainland or the islands, for a Portuguese school in Angola or not.</summary>
        Public Function DaListaVinculos(Docente As Boolean, EscolaContinente As Boolean, EscolaPortuguesaAngola As Boolean) As List(Of DTOVinculo)
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT Pk_Me_Acesso, IF(@continente, VinculoContinente, COALESCE(VinculoIlhas, VinculoContinente)), COALESCE(Abreviatura, ''), " &
                "COALESCE(CodigoMISI, 0), COALESCE(DescricaoMISI, '') FROM Me_Acesso " &
                "WHERE IF(@docente, ParaDocentes, ParaNaoDocentes) AND COALESCE(Angola, 0) = @angola ORDER BY Pk_Me_Acesso",
                SQL.Parameter("continente", EscolaContinente), SQL.Parameter("docente", Docente), SQL.Parameter("angola", EscolaPortuguesaAngola)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOVinculo With {.PK_Vinculo = CInt(r(0)), .Vinculo = CStr(r(1)), .Abreviatura = CStr(r(2)), ._CodigoMISI = CInt(r(3)), ._DescricaoMISI = CStr(r(4))}).ToList()
        End Function

        ''' <summary>
        ''' The categories of teachers (Docente) or of non-teaching staff for the school's region (mainland, Portuguese
        ''' school in Angola or in Cape Verde) and, when one is given, the bond (IDVinculo, 0 for any).
        ''' </summary>
        Public Function DaListaCategoriasProfissionais(Docente As Boolean, EscolaContinente As Boolean, Optional EscolaPortuguesaAngola As Boolean = False,
                                                      Optional IDVinculo As Integer = 0, Optional EscolaPortuguesaCaboVerde As Boolean = False) As List(Of DTOCategoriaProfissional)
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT PK_Categoria, Categoria FROM CategoriasProfissionais WHERE Docente = @docente AND (Continente IS NULL OR Continente = @continente) " &
                "AND COALESCE(Angola, 0) = @angola AND COALESCE(CaboVerde, 0) = @caboverde AND (@vinculo = 0 OR FK_Vinculo IS NULL OR FK_Vinculo = @vinculo) ORDER BY Categoria",
                SQL.Parameter("docente", Docente), SQL.Parameter("continente", EscolaContinente), SQL.Parameter("angola", EscolaPortuguesaAngola),
                SQL.Parameter("caboverde", EscolaPortuguesaCaboVerde), SQL.Parameter("vinculo", IDVinculo)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOCategoriaProfissional With {.PK_Categoria = CInt(r(0)), .Categoria = CStr(r(1))}).ToList()
        End Function

    End Class

End Namespace
