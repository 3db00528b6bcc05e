Namespace Global.InovarServices.Pessoal

    Partial Public Class FaltasServiceNew

        ''' <summary>PE086 in Excel: the non-teaching staff's holidays of the civil year, a line per day, of the school and category (0 all); all the staff, or only those with holidays.</summary>
        Public Function MapaFeriasExcel_NaoDocente(AnoCivil As Integer, IDCategoria As Integer, PKEscola As Integer, SoComFaltas As Boolean, EscolaMocambique As Boolean, IncluirPedidosFerias As Boolean) As DataTable
            Return SemChave(ImpressoesService.FeriasPessoal(AnoCivil, "N", PKEscola, 0, IDCategoria, SoComFaltas), "Grupo")
        End Function

        ''' <summary>PE088 in Excel: the teachers' holidays of the civil year, a line per day, of the group and school (0 all); with SoDocentesComFaltas only those with holidays.</summary>
        Public Function MapaFeriasExcel_Docente(AnoCivil As Integer, AnoLetivo As String, FKGrupo As Integer, PKEscola As Integer, SoDocentesComFaltas As Boolean, EscolaMocambique As Boolean, IncluirPedidosFerias As Boolean) As DataTable
            Return SemChave(ImpressoesService.FeriasPessoal(AnoCivil, "S", PKEscola, FKGrupo, 0, SoDocentesComFaltas), "Categoria")
        End Function

        ''' <summary>The table without the staff key and the column that does not apply.</summary>
        Private Shared Function SemChave(dt As DataTable, Coluna As String) As DataTable
            dt.Columns.Remove("FKPessoal")
            dt.Columns.Remove(Coluna)
            Return dt
        End Function

    End Class

End Namespace
