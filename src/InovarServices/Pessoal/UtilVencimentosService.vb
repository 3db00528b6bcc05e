Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The payroll months of each school (table VencimentosMeses of the Pessoal database).</summary>
    Partial Public Class UtilVencimentosService

        ''' <summary>The year of the school's active payroll month; 0 when no month is active.</summary>
        Public Function DaAnoActivoVencimento(IDEscola As Integer) As Integer
            Return MesActivo(IDEscola, "Ano")
        End Function

        ''' <summary>The school's active payroll month (1-12, or an additional month); 0 when none is active.</summary>
        Public Function DaMesActivoVencimento(IDEscola As Integer) As Integer
            Return MesActivo(IDEscola, "Mes")
        End Function

        Private Shared Function MesActivo(IDEscola As Integer, coluna As String) As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Ano, Mes FROM VencimentosMeses WHERE Fk_Escola = @escola AND Activo = @activo ORDER BY Ano DESC, Mes DESC LIMIT 1",
                           SQL.Parameter("escola", IDEscola), SQL.Parameter("activo", True))
            If dt.Rows.Count = 0 Then Return 0
            Return CInt(dt.Rows(0)(coluna))
        End Function

    End Class

End Namespace
