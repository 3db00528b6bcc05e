Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TabelasGeraisService

        ''' <summary>The category marked with the given role in CategoriasProfissionais.Funcao; 0 when none is.</summary>
        Private Shared Function CategoriaComFuncao(Funcao As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Categoria FROM CategoriasProfissionais WHERE Funcao = @funcao ORDER BY PK_Categoria LIMIT 1",
                           SQL.Parameter("funcao", Funcao))
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The teaching category of the second pay level (its steps follow the category's own table, not the teaching career's).</summary>
        Public Function GetFKCategoriaProfissional_DocenteNivel2() As Integer
            Return CategoriaComFuncao("DocenteNivel2")
        End Function

        Public Function GetFKCategoriaProfissional_TecnicoEspecializado() As Integer
            Return CategoriaComFuncao("TecnicoEspecializado")
        End Function

        Public Function GetFKCategoriaProfissional_TecnicoSuperior() As Integer
            Return CategoriaComFuncao("TecnicoSuperior")
        End Function

        ''' <summary>True for a trainee teacher's category.</summary>
        Public Function CheckCategoriaProfissionalEstagiario(IDCategoria As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM CategoriasProfissionais WHERE PK_Categoria = @categoria AND Estagiario",
                         SQL.Parameter("categoria", IDCategoria)).Rows.Count > 0
        End Function

        ''' <summary>The steps of the teaching career as (index, "Nº escalão", "Índice n"), lowest first; the year is the one they are shown for.</summary>
        Public Function GetIndicesEscalao_AvalDesemp(Ano As Integer) As List(Of Tuple(Of String, String, String))
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Indice, Escalao FROM Escaloes WHERE FK_CategoriaProfissional = -10 ORDER BY Indice").Rows.Cast(Of DataRow).
                Select(Function(r) Tuple.Create(CStr(r(0)), CStr(r(1)) & ".º Escalão", "Índice " & CStr(r(0)))).ToList()
        End Function

        ''' <summary>The step of the teaching career that an index belongs to (1, 2, ...); 0 for an index outside the career.</summary>
        Public Function MapIndicesEscalao_AvalDesemp(Indice As String, Ano As Integer) As Integer
            Dim l = GetIndicesEscalao_AvalDesemp(Ano)
            Return l.FindIndex(Function(t) t.Item1 = Trim(Indice)) + 1
        End Function

        ''' <summary>All performance-evaluation grades as (code as text, grade), in code order (JAvalDesempenhoIgefe's combo).</summary>
        Public Function GetTiposAvaliacaoDesempenho() As List(Of Tuple(Of String, String))
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_TabelaAvaliacaoDesempenho, COALESCE(Nota, '') FROM TabelaAvaliacaoDesempenho ORDER BY PK_TabelaAvaliacaoDesempenho").
                Rows.Cast(Of DataRow)().Select(Function(r) Tuple.Create(CStr(r(0)), CStr(r(1)))).ToList()
        End Function

    End Class

End Namespace
