Namespace Global.InovarServices.Edubox

    Partial Public Class EduboxService

        ''' <summary>What the per-person consent to send data to SIGA (JAutorizacoes) does, for teachers and non-teaching staff alike.</summary>
        Public Function GetInfo_ExportaSIGA_D_ND() As String
            Return "Com esta autorização, os dados de identificação deste docente ou não docente são enviados para o eduBOX (SIGA)."
        End Function

    End Class

End Namespace
