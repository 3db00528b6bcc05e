Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>
        ''' Closes the biographical records of the school year starting in ano for the teaching
        ''' (docentes True) or the other staff: each one not closed yet gets a row in
        ''' RegistoBiograficoEncerrado. Returns how many were closed now.
        ''' </summary>
        Public Function EncerraRegistoBiografico(ano As String, docentes As Boolean, utilizadorLog As String) As Integer
            Return SQL.X(SQL.BdItem.Pessoal,
                "INSERT INTO RegistoBiograficoEncerrado (Fk_Pessoal, Ano, Docente, DataEncerramento, Utilizador) " &
                "SELECT p.PK_Pessoal, @ano, @doc, NOW(), @u FROM Pessoal p WHERE (p.Docente = 'S') = @doc " &
                "AND NOT EXISTS (SELECT 1 FROM RegistoBiograficoEncerrado r WHERE r.Fk_Pessoal = p.PK_Pessoal AND r.Ano = @ano)",
                SQL.Parameter("ano", CInt(Val(ano))), SQL.Parameter("doc", docentes), SQL.Parameter("u", utilizadorLog))
        End Function

    End Class

End Namespace
