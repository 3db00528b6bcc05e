Namespace Global.InovarServices.Pessoal

    Partial Public Class ImagensService

        ''' <summary>The school's report logos (the same as DaLogotiposRelatoriosByte).</summary>
        Public Function DaLogotiposRelatorios(idEscola As Integer) As DALDTOs.DTOLogotiposRelatoriosByte
            Return DaLogotiposRelatoriosByte(idEscola)
        End Function

    End Class

End Namespace
