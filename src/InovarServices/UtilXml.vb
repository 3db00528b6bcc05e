Namespace Global.InovarServices

    ''' <summary>Field formatting for the files the program writes.</summary>
    Public Class UtilXml

        ''' <summary>The number padded with zeros on the left to the width given (never cut).</summary>
        Public Shared Function ColocaZerosAEsquerda(Numero As Object, Tamanho As Integer) As String
            Return CStr(Numero).PadLeft(Tamanho, "0"c)
        End Function

    End Class

End Namespace
