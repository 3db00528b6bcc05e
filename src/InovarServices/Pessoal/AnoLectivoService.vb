Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The civil and school years of the school (table VencimentosAnosCivis of the Pessoal database).</summary>
    Partial Public Class AnoLectivoService

        ''' <summary>The civil year marked active; the last one when none is, 0 when there are none.</summary>
        Public Function DaAnoCivilActivo() As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT AnoCivil FROM VencimentosAnosCivis ORDER BY AnoActivo DESC, AnoCivil DESC LIMIT 1")
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return 0
            Return CInt(dt.Rows(0)(0))
        End Function

        ''' <summary>The school year marked active (e.g. "2025/2026"); "" when none is.</summary>
        Public Function DaAnoLectivoActivo() As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT AnoLectivo FROM VencimentosAnosCivis WHERE AnoLectivoActivo = @activo ORDER BY AnoCivil DESC LIMIT 1", SQL.Parameter("activo", True))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
            Return CStr(dt.Rows(0)(0))
        End Function

    End Class

End Namespace
