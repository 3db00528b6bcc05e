Namespace Global.InovarServices.DALDTOs

    ''' <summary>The weekdays on which a staff member receives the meal allowance, and its multi-currency value.</summary>
    Public Class DTOPessoalDiasSemanaSubRef
        Public Property PK_PessoalDiasSemanaSubRef As Integer
        ''' <summary>
        ''' Only Monday to Friday have a flag; no weekend day does.
        ''' </summary>
        Public Property Recebe_Segunda As Boolean
        Public Property Recebe_Terca As Boolean
        Public Property Recebe_Quarta As Boolean
        Public Property Recebe_Quinta As Boolean
        Public Property Recebe_Sexta As Boolean
        Public Property _RecebeMultiMoeda As Boolean
        Public Property _ValorMultiMoeda As Double

        ''' <summary>
        ''' With the empty constructor all five days are False and the multi-currency value is 0.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The arguments follow declaration order: key, five weekdays from Monday, then the
        ''' multi-currency flag and value.
        ''' </summary>
        Public Sub New(PK_PessoalDiasSemanaSubRef As Integer, Recebe_Segunda As Boolean, Recebe_Terca As Boolean, Recebe_Quarta As Boolean,
                       Recebe_Quinta As Boolean, Recebe_Sexta As Boolean, RecebeMultiMoeda As Boolean, ValorMultiMoeda As Double)
            ' Me. is needed only for the properties that share a parameter's name; the
            ' underscore-prefixed ones below are assigned directly because their names differ.
            Me.PK_PessoalDiasSemanaSubRef = PK_PessoalDiasSemanaSubRef : Me.Recebe_Segunda = Recebe_Segunda : Me.Recebe_Terca = Recebe_Terca
            Me.Recebe_Quarta = Recebe_Quarta : Me.Recebe_Quinta = Recebe_Quinta : Me.Recebe_Sexta = Recebe_Sexta
            _RecebeMultiMoeda = RecebeMultiMoeda : _ValorMultiMoeda = ValorMultiMoeda
        End Sub
    End Class

End Namespace
