Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>True when no institution is chosen (0) or the chosen one is the "other" entry, whose name is typed by hand.</summary>
        Public Function VerificaUniversidadeOutra(IDUniversidade As Integer) As Boolean
            If IDUniversidade = 0 Then Return True
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM Universidades WHERE PK_Universidade = @id AND Outra", SQL.Parameter("id", IDUniversidade)).Rows.Count > 0
        End Function

        ''' <summary>The age in whole years on a day (Ate) of someone born on Nascimento.</summary>
        Public Function CalculaIdade(Nascimento As Date, Ate As Date) As Integer
            Dim idade = Ate.Year - Nascimento.Year
            If Ate < Nascimento.AddYears(idade) Then idade -= 1
            Return Math.Max(0, idade)
        End Function

        Private Shared Function Nome(Sql As String, ID As Integer) As String
            Dim dt = InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, Sql, InovarMais.Core.SQL.Parameter("id", ID))
            Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>"(code) description" of a teaching group; "" for none.</summary>
        Public Function DaNomeCodigoGrupo(ID As Integer) As String
            Return Nome("SELECT CONCAT('(', COALESCE(CodGrupo, ''), ') ', COALESCE(DescricaoGrupo, '')) FROM CodigosGrupo WHERE PK_CodigoGrupo = @id", ID)
        End Function

        Public Function DaNomeArquivoIdentificacao(ID As Integer) As String
            Return Nome("SELECT Arquivo FROM ArquivosIdentificacao WHERE PK_Arquivo = @id", ID)
        End Function

        ''' <summary>The nationality of the record (its "naturalidade" on printed sheets).</summary>
        Public Function DaNomeNaturalidade(ID As Integer) As String
            Return Nome("SELECT Nacionalidade FROM Nacionalidades WHERE PK_Nacionalidade = @id", ID)
        End Function

        Public Function DaNomeEstadoCivil(ID As Integer) As String
            Return Nome("SELECT Descricao FROM EstadosCivis WHERE PK_EstadoCivil = @id", ID)
        End Function

    End Class

End Namespace
