Namespace Global.InovarServices.Pessoal

    Partial Public Class BancosService

        ''' <summary>The DGT file number after the given one, keeping its width (e.g. "0007" gives "0008").</summary>
        Public Function GetProximoNumeroFicheiroDGT(Numero As String, Mes As Integer) As String
            Dim n As Long = 0
            Long.TryParse(Trim(Numero), n)
            Return (n + 1).ToString().PadLeft(Len(Trim(Numero)), "0"c)
        End Function

    End Class

End Namespace
