Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ActivService

        ''' <summary>The activity that holds 191 and 192 together (the Mod. RF3 column; the sheets keep its value under 192).</summary>
        Public Shared Function GetAtiv_191_192(Ano As Integer, NIFEscola As String) As Integer
            Return GetAtiv_192(Ano, NIFEscola)
        End Function

    End Class

End Namespace
