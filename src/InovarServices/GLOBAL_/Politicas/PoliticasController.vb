Namespace Global.InovarServices.GLOBAL_.Politicas

    ''' <summary>Loads the program's policies (UserHelper.Politicas, one value for the whole process).</summary>
    Partial Public Class PoliticasController

        ''' <summary>The policies in force. No code reads a member of it yet.</summary>
        Public Class Politicas
        End Class

        Public Function LoadAndGetPoliticas() As Politicas
            Return New Politicas
        End Function

    End Class

End Namespace
