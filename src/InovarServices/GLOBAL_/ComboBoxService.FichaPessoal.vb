Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ComboBoxService

        ''' <summary>
        ''' Marital statuses are listed by key. COALESCE turns a NULL extra description into "", so
        ''' CStr on the third column never meets DBNull. The key and Descricao have no such guard,
        ''' and CInt or CStr of DBNull throws.
        ''' </summary>
        Public Function DaListaEstadosCivis() As List(Of DTOEstadosCivis)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_EstadoCivil, Descricao, COALESCE(DescricaoExtra, '') FROM EstadosCivis ORDER BY PK_EstadoCivil").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOEstadosCivis With {.PK_EstadoCivil = CInt(r(0)), .Descricao = CStr(r(1)), ._DescricaoExtra = CStr(r(2))}).ToList()
        End Function

        ''' <summary>
        ''' Identification document types are listed by description.
        ''' </summary>
        Public Function DaListaTipoIdentificacao() As List(Of DTOTipoIdentificacao)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_ME_TipoIdentificacao, Descricao FROM ME_TipoIdentificacao ORDER BY Descricao").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOTipoIdentificacao With {.PK_ME_TipoIdentificacao = CInt(r(0)), .Descricao = CStr(r(1))}).ToList()
        End Function

        ''' <summary>
        ''' Identification archives are listed by name.
        ''' </summary>
        Public Function DaListaArquivosIdentificacao() As List(Of DTOArquivoIdentificacao)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Arquivo, Arquivo FROM ArquivosIdentificacao ORDER BY Arquivo").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOArquivoIdentificacao With {.PK_Arquivo = CInt(r(0)), .Arquivo = CStr(r(1))}).ToList()
        End Function

        ''' <summary>
        ''' Nationalities are listed by name.
        ''' </summary>
        Public Function DaListaNacionalidades() As List(Of DTONacionalidade)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Nacionalidade, Nacionalidade FROM Nacionalidades ORDER BY Nacionalidade").Rows.Cast(Of DataRow).
                Select(Function(r) New DTONacionalidade With {.PK_Nacionalidade = CInt(r(0)), .Nacionalidade = CStr(r(1))}).ToList()
        End Function

        ''' <summary>The bonds of teachers (Docente) or of non-teaching staff, named as on the mainland or the islands, for a Portuguese school in Angola or not.</summary>
        Public Function DaListaVinculos(Docente As Boolean, EscolaContinente As Boolean, EscolaPortuguesaAngola As Boolean) As List(Of DTOVinculo)
            ' On the mainland the mainland name of the bond is shown. Elsewhere the islands' name
            ' is shown, falling back to the mainland name when it is NULL. The docente flag picks
            ' which column, ParaDocentes or ParaNaoDocentes, filters the rows. A NULL Angola
            ' counts as 0, so an Angola school sees only bonds marked for Angola and any other
            ' school sees only the unmarked ones.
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
            ' A category with NULL Continente fits both regions. One with NULL FK_Vinculo fits
            ' every bond. With IDVinculo 3, the result is the categories tied to bond 3 plus those
            ' tied to none, while 0 drops the bond filter. Angola and Cape Verde are matched
            ' exactly, with NULL read as 0, so a school passing both False sees only categories
            ' marked for neither.
            Return SQL.Q(SQL.BdItem.Pessoal,
                "SELECT PK_Categoria, Categoria FROM CategoriasProfissionais WHERE Docente = @docente AND (Continente IS NULL OR Continente = @continente) " &
                "AND COALESCE(Angola, 0) = @angola AND COALESCE(CaboVerde, 0) = @caboverde AND (@vinculo = 0 OR FK_Vinculo IS NULL OR FK_Vinculo = @vinculo) ORDER BY Categoria",
                SQL.Parameter("docente", Docente), SQL.Parameter("continente", EscolaContinente), SQL.Parameter("angola", EscolaPortuguesaAngola),
                SQL.Parameter("caboverde", EscolaPortuguesaCaboVerde), SQL.Parameter("vinculo", IDVinculo)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOCategoriaProfissional With {.PK_Categoria = CInt(r(0)), .Categoria = CStr(r(1))}).ToList()
        End Function

        ''' <summary>
        ''' This query is shared by the general, music and dance group lists. Tipo "" selects the
        ''' rows whose Tipo is NULL or empty. With SoAtivos False every row of that type is
        ''' returned. With True, rows with Ativo NULL or nonzero are kept, so a missing flag counts
        ''' as active.
        ''' </summary>
        Private Shared Function Grupos(Tipo As String, SoAtivos As Boolean) As List(Of DTOGrupoDocencia)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_CodigoGrupo, COALESCE(CodGrupo, ''), COALESCE(DescricaoGrupo, '') FROM CodigosGrupo " &
                         "WHERE COALESCE(Tipo, '') = @tipo AND (NOT @ativos OR COALESCE(Ativo, 1)) ORDER BY CodGrupo",
                         SQL.Parameter("tipo", Tipo), SQL.Parameter("ativos", SoAtivos)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOGrupoDocencia With {.PK_CodigoGrupo = CInt(r(0)), .CodGrupo = CStr(r(1)), .DescricaoGrupo = CStr(r(2))}).ToList()
        End Function

        ''' <summary>The teaching (recruitment) groups; the civil year is the one the list is shown for.</summary>
        Public Function DaListaCodigosGrupo(Optional AnoCivil As Integer = 0) As List(Of DTOGrupoDocencia)
            ' The general groups are those with no type, and inactive ones are included. The civil
            ' year is not used in choosing them.
            Return Grupos("", False)
        End Function

        ''' <summary>The music teaching groups (only those in use when SoAtivos).</summary>
        Public Function DaListaCodigosGrupoMusica(SoAtivos As Boolean) As List(Of DTOGrupoDocencia)
            ' "M" selects the music groups and "D" the dance groups through the shared query.
            Return Grupos("M", SoAtivos)
        End Function

        ''' <summary>The dance teaching groups (only those in use when SoAtivos).</summary>
        Public Function DaListaCodigosGrupoDanca(SoAtivos As Boolean) As List(Of DTOGrupoDocencia)
            Return Grupos("D", SoAtivos)
        End Function

        ''' <summary>The reasons for the cessation of functions, as a table of ID and Value (1 end of contract, 2 dismissal, 3 retirement, 4 age limit, 5 death, then others).</summary>
        Public Function GetListaMotivoCessacaoFuncoes() As DataTable
            ' The ID and Value aliases give the columns the names the blank row is filled through.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_MotivoCessacaoFuncoes AS ID, Motivo AS Value FROM MotivosCessacaoFuncoes ORDER BY PK_MotivoCessacaoFuncoes")
            ' NewRow builds a row with the table's columns but does not add it yet.
            Dim r = dt.NewRow()
            ' 0 with an empty text stands for "no reason chosen".
            r("ID") = 0 : r("Value") = ""
            ' Inserting at position 0 puts the blank entry before reason 1, so it comes first in
            ' the combo box.
            dt.Rows.InsertAt(r, 0)
            Return dt
        End Function

        ''' <summary>
        ''' Internship types are listed by name.
        ''' </summary>
        Public Function DaListaTipoEstagio() As List(Of DTOTipoEstagio)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_TipoEstagio, TipoEstagio FROM TiposEstagio ORDER BY TipoEstagio").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOTipoEstagio With {.PK_TipoEstagio = CInt(r(0)), .TipoEstagio = CStr(r(1))}).ToList()
        End Function

        ''' <summary>
        ''' University typologies are listed by key, not by description.
        ''' </summary>
        Public Function DaListaTipologiaUniversidades() As List(Of DTOTipologiaUniversidade)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_TipologiaUniversidade, Descricao FROM TipologiasUniversidade ORDER BY PK_TipologiaUniversidade").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOTipologiaUniversidade With {.PK_TipologiaUniversidade = CInt(r(0)), .Descricao = CStr(r(1))}).ToList()
        End Function

        ''' <summary>The institutions of one kind (0: all), and the "other" entry whose name is typed by hand.</summary>
        Public Function DaListaUniversidades(Optional IDTipologia As Integer = 0) As List(Of DTOUniversidades)
            ' The "other" institution passes whatever the kind. With IDTipologia 2, the result is
            ' the kind-2 institutions plus the "other" entry. ORDER BY Outra puts the rows where
            ' it is false first, so the "other" entry comes after the named ones.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Universidade, Universidade, COALESCE(Codigo, '') FROM Universidades " &
                         "WHERE @tipo = 0 OR FK_TipologiaUniversidade = @tipo OR Outra ORDER BY Outra, Universidade", SQL.Parameter("tipo", IDTipologia)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOUniversidades With {.PK_Universidade = CInt(r(0)), .Universidade = CStr(r(1)), .Codigo = CStr(r(2))}).ToList()
        End Function

        ''' <summary>
        ''' Courses are filtered by institution key, and an unknown key gives an empty list.
        ''' </summary>
        Public Function DaListaCursosUniversidade(IDUniversidade As Integer) As List(Of DTOCursoSuperior)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_CursoSuperior, Curso FROM CursosSuperiores WHERE FK_Universidade = @universidade ORDER BY Curso",
                         SQL.Parameter("universidade", IDUniversidade)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOCursoSuperior With {.PK_CursoSuperior = CInt(r(0)), .Curso = CStr(r(1))}).ToList()
        End Function

        ''' <summary>The levels of academic qualification for teachers (Docente) or for non-teaching staff.</summary>
        Public Function DaListaFormacaoAcademica(Docente As Boolean) As List(Of DTOFormacaoAcademica)
            ' The levels are ordered by their numeric code, which is read with CInt and so must
            ' not be NULL. The docente flag picks the filtering column.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_FormacaoAcademica, FormacaoAcademica, CodFormacao FROM FormacoesAcademicas " &
                         "WHERE IF(@docente, ParaDocentes, ParaNaoDocentes) ORDER BY CodFormacao", SQL.Parameter("docente", Docente)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOFormacaoAcademica With {.PK_FormacaoAcademica = CInt(r(0)), .FormacaoAcademica = CStr(r(1)), .CodFormacao = CInt(r(2))}).ToList()
        End Function

        ''' <summary>The performance-evaluation grades of teachers (Docente) or of non-teaching staff in force in the year (0: any).</summary>
        Public Function DaListaNotasAvaliacaoDesempenho(Ano As Integer, Docente As Boolean) As List(Of DTOClassifAvaliacaoDesempenho)
            ' A NULL ParaDocentes or ParaNaoDocentes counts as 1, so such a grade is offered to
            ' both groups. A NULL AnoInicio reads as 0, so that grade is in force in every year. A
            ' grade whose AnoInicio is after Ano is left out, unless Ano is 0.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_TabelaAvaliacaoDesempenho, COALESCE(Nota, '') FROM TabelaAvaliacaoDesempenho " &
                         "WHERE IF(@docente, COALESCE(ParaDocentes, 1), COALESCE(ParaNaoDocentes, 1)) AND (@ano = 0 OR COALESCE(AnoInicio, 0) <= @ano) " &
                         "ORDER BY PK_TabelaAvaliacaoDesempenho", SQL.Parameter("docente", Docente), SQL.Parameter("ano", Ano)).Rows.Cast(Of DataRow).
                Select(Function(r) New DTOClassifAvaliacaoDesempenho With {.PK_TabelaAvaliacaoDesempenho = CInt(r(0)), .Nota_Avaliacao = CStr(r(1))}).ToList()
        End Function

        ''' <summary>The pedagogical zone boards (QZP) of teachers; the mainland's (the islands have none).</summary>
        Public Function DaListaQZP(EscolaContinente As Boolean) As List(Of DTOQZP)
            ' Outside the mainland an empty list is returned without querying the table.
            If Not EscolaContinente Then Return New List(Of DTOQZP)
            ' CodQZP is the key padded to two digits: key 7 gives "07" and key 12 gives "12".
            ' _NumeroQZP holds the same key as a number.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_QZP, Descricao FROM QZP ORDER BY PK_QZP").Rows.Cast(Of DataRow).
                Select(Function(r) New DTOQZP With {.PK_QZP = CInt(r(0)), .CodQZP = CInt(r(0)).ToString("00"), ._NumeroQZP = CInt(r(0)), .QZP = CStr(r(1))}).ToList()
        End Function

    End Class

End Namespace
