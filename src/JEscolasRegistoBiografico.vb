''' <summary>The schools named in the staff's biographical (service-time) records, with how many records name each.</summary>
Public Class JEscolasRegistoBiografico
    Inherits JListaAuxilio

    Public Sub PopulateForm()
        Mostra("ESCOLAS DOS REGISTOS BIOGRÁFICOS", "Escolas_RegistoBiografico.xls",
               "SELECT COALESCE(Escola, '') AS Escola, COUNT(*) AS Registos FROM PessoalTempoServico GROUP BY COALESCE(Escola, '') ORDER BY 1", InovarMais.Core.SQL.EmptyParam)
    End Sub

End Class
