Imports InovarMais.Core

Namespace Global.InovarServices.Edubox

    Partial Public Class PermissaoEdubox

        ''' <summary>Saves the eduBOX (SIGA) permission: whether it is on, its key, and whether it is on for this program.</summary>
        Public Shared Sub SetConfig(ativo As Boolean, apiKey As String, logUtilizador As String, logIP As String, ativoParaPessoal As Boolean)
            Dim ps = {SQL.Parameter("a", ativo OrElse ativoParaPessoal), SQL.Parameter("k", apiKey), SQL.Parameter("p", ativoParaPessoal)}
            If SQL.X(SQL.BdItem.Pessoal, "UPDATE EduboxConfig SET Ativo = @a, ApiKey = @k, AtivoParaInovarPessoal = @p", ps) = 0 Then
                SQL.X(SQL.BdItem.Pessoal, "INSERT INTO EduboxConfig (Ativo, ApiKey, AtivoParaInovarPessoal) VALUES (@a, @k, @p)",
                      ps.Select(Function(p) SQL.Parameter(p.ParameterName, p.Value)).ToArray())
            End If
        End Sub

        ''' <summary>A new random key (32 hexadecimal characters).</summary>
        Public Shared Function GenerateKey() As String
            Return Guid.NewGuid().ToString("N").ToUpperInvariant()
        End Function

    End Class

End Namespace
