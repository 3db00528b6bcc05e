Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class AnoLectivoService

        ''' <summary>The last civil year created (VencimentosAnosCivis); 0 when there is none.</summary>
        Public Function DaUltimoAnoCivil() As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT MAX(AnoCivil) FROM VencimentosAnosCivis")
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>
        ''' Creates the civil year ano, inactive, with its school year: "ano/ano+1" where the school
        ''' year starts in September (anoLetivoSetembro), otherwise the civil year itself.
        ''' Nothing is created when the year exists.
        ''' </summary>
        Public Sub CriaNovoAnoCivil(idEscola As Integer, ano As Integer, utilizadorLog As String, anoLetivoSetembro As Boolean)
            SQL.X(SQL.BdItem.Pessoal,
                  "INSERT INTO VencimentosAnosCivis (AnoCivil, AnoActivo, AnoLectivo, AnoLectivoActivo) SELECT @a, 0, @l, 0 FROM DUAL " &
                  "WHERE NOT EXISTS (SELECT 1 FROM VencimentosAnosCivis WHERE AnoCivil = @a)",
                  SQL.Parameter("a", ano), SQL.Parameter("l", If(anoLetivoSetembro, ano & "/" & (ano + 1), CStr(ano))))
        End Sub

        ''' <summary>
        ''' Saves which civil year and which school year are active (the screen allows one of
        ''' each) and the school years' text, row by row.
        ''' </summary>
        Public Sub GravaDadosAnosCivisLectivos(lista As List(Of DALDTOs.DTOAnoLectivoAnoCivil), utilizadorLog As String)
            For Each a In lista
                SQL.X(SQL.BdItem.Pessoal, "UPDATE VencimentosAnosCivis SET AnoActivo = @aa, AnoLectivo = @l, AnoLectivoActivo = @la WHERE PK_VencimentosAnosCivis = @pk",
                      SQL.Parameter("aa", a.AnoCivil_Activo), SQL.Parameter("l", a.AnoLectivo), SQL.Parameter("la", a.AnoLectivo_Activo), SQL.Parameter("pk", a.PK_AnoCivilVencimentos))
            Next
        End Sub

    End Class

End Namespace
