Imports InovarMais.Core

Namespace Global.InovarServices.Edubox

    ''' <summary>The school's permission for the eduBOX/SIGA link (the one row of EduboxConfig in the Pessoal database).</summary>
    Public Class PermissaoEdubox

        Public Class EduboxConfig
            Public Property Ativo As Boolean
            Public Property ApiKey As String = ""
            Public Property AtivoParaInovarPessoal As Boolean
        End Class

        ''' <summary>The stored permission; an inactive one with no key while the school has none. The user and address are those of the caller.</summary>
        Public Shared Function GetConfig(logUtilizador As String, logIP As String) As EduboxConfig
            Dim cfg As New EduboxConfig
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Ativo, ApiKey, AtivoParaInovarPessoal FROM EduboxConfig ORDER BY Pk_EduboxConfig LIMIT 1")
            If dt.Rows.Count = 1 Then
                Dim r = dt.Rows(0)
                If Not IsDBNull(r("Ativo")) Then cfg.Ativo = CBool(r("Ativo"))
                If Not IsDBNull(r("ApiKey")) Then cfg.ApiKey = CStr(r("ApiKey"))
                If Not IsDBNull(r("AtivoParaInovarPessoal")) Then cfg.AtivoParaInovarPessoal = CBool(r("AtivoParaInovarPessoal"))
            End If
            Return cfg
        End Function

    End Class

End Namespace
