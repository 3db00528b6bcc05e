' Stand-in for the director's application link (InovarDiretorHelper): whether the program was opened from the director's application, and its messages.
Namespace Global.InovarDiretorHelper

    Public Class Helper

        ''' <summary>True when the request that opened the program came from the director's application (origem=InovarDiretor in its address).</summary>
        Public Shared Function IsFromDiretor(context As Gizmox.WebGUI.Common.Interfaces.IContext) As Boolean
            Return String.Equals(context?.HttpContext?.Request.QueryString("origem"), "InovarDiretor", StringComparison.OrdinalIgnoreCase)
        End Function

        Public Class Mensagens
            Public Const SemPermissaoParaAcederInovarDiretor As String = "Não tem permissão para aceder ao programa a partir da aplicação do Diretor."
        End Class

    End Class

End Namespace
