Imports InovarMais.Core

Namespace Global.InovarServices

    Partial Public Class PrimaveraService

        ''' <summary>The month's lines prepared for the Primavera ERP (table ExportaPrimavera), in line order, for the Excel extract.</summary>
        Public Function GetDadosEnviadosPrimaveraParaExcel(Ano As Integer, Mes As Integer) As DataTable
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM ExportaPrimavera WHERE CDU_SIG_Ano = @ano AND CDU_SIG_mes = @mes ORDER BY CDU_SIG_Linha", SQL.Parameter("ano", Ano), SQL.Parameter("mes", Mes))
            dt.Columns.Remove("PK_ExportaPrimavera")
            Return dt
        End Function

    End Class

End Namespace
