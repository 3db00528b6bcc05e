Namespace Global.InovarServices.DALDTOs

    ''' <summary>A civil year of the school with its school year (a row of VencimentosAnosCivis).</summary>
    Public Class DTOAnoLectivoAnoCivil

        ''' <summary>
        ''' Fills all five properties in their declared order. The parameters share the property
        ''' names, so the Me. prefix is what sends each value to the property rather than back to
        ''' the parameter.
        ''' </summary>
        Public Sub New(PK_AnoCivilVencimentos As Integer, AnoCivil As Integer, AnoCivil_Activo As Boolean, AnoLectivo As String, AnoLectivo_Activo As Boolean)
            Me.PK_AnoCivilVencimentos = PK_AnoCivilVencimentos
            Me.AnoCivil = AnoCivil
            Me.AnoCivil_Activo = AnoCivil_Activo
            Me.AnoLectivo = AnoLectivo
            Me.AnoLectivo_Activo = AnoLectivo_Activo
        End Sub

        Public Property PK_AnoCivilVencimentos As Integer
        Public Property AnoCivil As Integer
        Public Property AnoCivil_Activo As Boolean
        ''' <summary>
        ''' The school year is text, while the civil year beside it is an Integer.
        ''' </summary>
        Public Property AnoLectivo As String
        Public Property AnoLectivo_Activo As Boolean

    End Class

End Namespace
