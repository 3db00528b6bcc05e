Namespace Global.InovarServices.DALDTOs

    ''' <summary>The lesson periods (T1..T7) a teacher's notice covers.</summary>
    Public Class DTOComunicacaoFaltasTempos
        Public Property PK_ComunicacaoFaltaTempos As Integer
        Public Property FK_ComunicacaoFalta As Integer
        Public Property Falta_1Tempo As Boolean
        Public Property Falta_2Tempo As Boolean
        Public Property Falta_3Tempo As Boolean
        Public Property Falta_4Tempo As Boolean
        Public Property Falta_5Tempo As Boolean
        Public Property Falta_6Tempo As Boolean
        Public Property Falta_7Tempo As Boolean

        ''' <summary>
        ''' Keys come first, then the seven periods in order: T1 goes to Falta_1Tempo and so on
        ''' through T7 to Falta_7Tempo.
        ''' </summary>
        Public Sub New(PK_ComunicacaoFaltaTempos As Integer, FK_ComunicacaoFalta As Integer, T1 As Boolean, T2 As Boolean, T3 As Boolean, T4 As Boolean, T5 As Boolean, T6 As Boolean, T7 As Boolean)
            Me.PK_ComunicacaoFaltaTempos = PK_ComunicacaoFaltaTempos
            Me.FK_ComunicacaoFalta = FK_ComunicacaoFalta
            Falta_1Tempo = T1
            Falta_2Tempo = T2
            Falta_3Tempo = T3
            Falta_4Tempo = T4
            Falta_5Tempo = T5
            Falta_6Tempo = T6
            Falta_7Tempo = T7
        End Sub

        ''' <summary>How many periods are ticked.</summary>
        Public ReadOnly Property Total As Integer
            Get
                ' Puts the seven flags in an array and counts the True ones, so Total is always
                ' between 0 and 7. For example, with T1, T3 and T7 ticked it returns 3, and with
                ' none ticked it returns 0. It is worked out on every read, so it follows later
                ' changes to the flags.
                Return {Falta_1Tempo, Falta_2Tempo, Falta_3Tempo, Falta_4Tempo, Falta_5Tempo, Falta_6Tempo, Falta_7Tempo}.Count(Function(t) t)
            End Get
        End Property
    End Class

End Namespace
