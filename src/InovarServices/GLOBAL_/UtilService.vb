Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>General settings and checks shared by the screens.</summary>
    Partial Public Class UtilService

        ''' <summary>True when an executive's absences need prior authorisation (Config.AutorizacaoFaltasExecutivo); False when the row or the value is missing.</summary>
        Public Function VerificaAutorizacaoFaltasExecutivo() As Boolean
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT AutorizacaoFaltasExecutivo FROM Config WHERE Pk_Config = @pk", SQL.Parameter("pk", 1))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return False
            Return CBool(dt.Rows(0)(0))
        End Function

        ''' <summary>True when a photo of the staff member is stored (ImagemPessoal of the Imagens database).</summary>
        Public Function VerificaUtilizadorTemFoto(IDPessoal As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Imagens, "SELECT 1 FROM ImagemPessoal WHERE FK_Pessoal = @pessoal AND Foto IS NOT NULL LIMIT 1", SQL.Parameter("pessoal", IDPessoal)).Rows.Count > 0
        End Function

    End Class

End Namespace
