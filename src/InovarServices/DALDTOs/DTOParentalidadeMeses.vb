Namespace Global.InovarServices.DALDTOs

    ''' <summary>Parental-leave subsidy of one month.</summary>
    Public Class DTOParentalidadeMeses

        ''' <summary>
        ''' A month record shares FK_VencimentoParentalidade with the day records.
        ''' </summary>
        Public Property PK_ParentalidadeMes As Integer
        Public Property FK_VencimentoParentalidade As Integer
        ''' <summary>
        ''' The month number and the month name are stored apart; nothing here ties them to each
        ''' other.
        ''' </summary>
        Public Property Numero_Mes As Integer
        Public Property Nome_Mes As String = ""
        ''' <summary>
        ''' FK_VencimentoMes is a separate key from FK_VencimentoParentalidade, and Valor_Mes is
        ''' stored as given.
        ''' </summary>
        Public Property FK_VencimentoMes As Integer
        Public Property Valor_Mes As Double

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters follow the declaration order, and each is assigned through Me. because of
        ''' the shared names.
        ''' </summary>
        Public Sub New(PK_ParentalidadeMes As Integer, FK_VencimentoParentalidade As Integer, Numero_Mes As Integer, Nome_Mes As String, FK_VencimentoMes As Integer, Valor_Mes As Double)
            Me.PK_ParentalidadeMes = PK_ParentalidadeMes : Me.FK_VencimentoParentalidade = FK_VencimentoParentalidade : Me.Numero_Mes = Numero_Mes
            Me.Nome_Mes = Nome_Mes : Me.FK_VencimentoMes = FK_VencimentoMes : Me.Valor_Mes = Valor_Mes
        End Sub

    End Class

End Namespace
