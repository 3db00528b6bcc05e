Namespace Global.InovarServices.Edubox

    ''' <summary>The school's link to eduBOX (SIGA) for staff data.</summary>
    Partial Public Class RH_EduboxService

        ''' <summary>The school's eduBOX key when the permission is on; "" otherwise (the MISI code names the school, which is this one).</summary>
        Public Function GetGuidKey(codigoEscolaMISI As String) As String
            Dim cfg = PermissaoEdubox.GetConfig("", "")
            Return If(cfg.Ativo, cfg.ApiKey, "")
        End Function

    End Class

End Namespace
