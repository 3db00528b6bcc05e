''' <summary>The staff with a municipality employee number (the municipality's file), exportable to Excel.</summary>
Public Class JFuncionariosMunicipio
    Inherits JListaAuxilio

    Public Sub PopulateForm()
        Mostra("FUNCIONÁRIOS DO MUNICÍPIO", "Funcionarios_Municipio.xls",
               "SELECT Numproc AS Processo, Nome, NumeroFuncionarioMunicipio AS `Nº Funcionário Município` FROM Pessoal WHERE COALESCE(NumeroFuncionarioMunicipio, '') <> '' AND Apagado = 0 ORDER BY Nome", InovarMais.Core.SQL.EmptyParam)
    End Sub

End Class
