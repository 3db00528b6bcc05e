Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ActivService

        ''' <summary>The Mod. RF3 column of activities 191 and 192 together, e.g. "191/192".</summary>
        Public Shared Function GetAtiv_191_192(Ano As Integer, NIFEscola As String) As String
            Return GetAtiv_191(Ano, NIFEscola) & "/" & GetAtiv_192(Ano, NIFEscola)
        End Function

    End Class

End Namespace
