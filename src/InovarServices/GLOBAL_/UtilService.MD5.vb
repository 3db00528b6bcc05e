Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>The MD5 hash of the text's UTF-8 bytes, as 32 lower-case hexadecimal digits.</summary>
        Public Function ToMD5(Texto As String) As String
            Using md5 = Security.Cryptography.MD5.Create()
                Return String.Concat(md5.ComputeHash(Text.Encoding.UTF8.GetBytes(Texto)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

    End Class

End Namespace
