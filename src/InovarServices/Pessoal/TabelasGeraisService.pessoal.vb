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

    End Class

End Namespace
