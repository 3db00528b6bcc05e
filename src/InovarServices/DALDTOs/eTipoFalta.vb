Namespace Global.InovarServices.DALDTOs

    ''' <summary>Absence types the base pay discounts by their own rule (DTOVencBaseTipoFalta.Tipo_Falta).</summary>
    Public Enum eTipoFalta
        AssistenciaFamiliar5dias = 5
    End Enum

End Namespace
