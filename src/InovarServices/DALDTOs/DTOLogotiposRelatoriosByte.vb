Namespace Global.InovarServices.DALDTOs

    ''' <summary>The logos printed on the reports of one school, as image bytes (Nothing when none is stored).</summary>
    Public Class DTOLogotiposRelatoriosByte
        ''' <summary>The school's logo.</summary>
        Public Property Logotipo_Escola As Byte()
        ''' <summary>"D" when the school's logo goes on the right of the report header, "E" otherwise.</summary>
        Public Property LogotipoEscola_Posicao As String = "E"
        ''' <summary>The ministry's (or regional secretariat's) logo.</summary>
        Public Property Logotipo_ME As Byte()
    End Class

End Namespace
