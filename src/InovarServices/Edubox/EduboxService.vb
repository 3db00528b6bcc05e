Namespace Global.InovarServices.Edubox

    ''' <summary>The texts that explain the staff record's export flags to the municipality and to eduBOX (SIGA).</summary>
    Partial Public Class EduboxService

        ''' <summary>What the "export to the municipality" flag does; the absences go too when the school sends them to SIGA.</summary>
        Public Function GetInfo_ExportaMunicipio(EnviaFaltasSIGA As Boolean) As String
            Return "Com esta opção marcada, os dados deste trabalhador não docente são exportados para o Município" &
                   If(EnviaFaltasSIGA, ", incluindo as faltas, que a escola envia para o SIGA.", ".")
        End Function

        ''' <summary>What the "export to SIGA" flag does.</summary>
        Public Function GetInfo_ExportaSIGA() As String
            Return "Com esta opção marcada, os dados de identificação deste trabalhador são enviados para o eduBOX (SIGA)."
        End Function

    End Class

End Namespace
