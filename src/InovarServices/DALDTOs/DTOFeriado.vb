Namespace Global.InovarServices.DALDTOs

    ''' <summary>A holiday (table Feriados).</summary>
    Public Class DTOFeriado
        Public Property PK_Feriado As Integer
        Public Property Nome_Feriado As String
        ''' <summary>
        ''' The holiday date is a Date, not text.
        ''' </summary>
        Public Property _DataFeriadoDate As Date
    End Class

End Namespace
