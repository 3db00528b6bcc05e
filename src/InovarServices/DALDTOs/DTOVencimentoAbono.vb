Namespace Global.InovarServices.DALDTOs

    ''' <summary>One allowance line of a salary: its rubric, type, whether it is a retroactive (earlier years) rubric, and its value (before and after the salary-reduction rate).</summary>
    Public Class DTOVencimentoAbono

        ''' <summary>
        ''' These are the keys of the row, of the salary it belongs to and of the allowance
        ''' definition.
        ''' </summary>
        Public Property PK_VencimentoAbonos As Integer
        Public Property FK_Vencimento As Integer
        Public Property FK_Abono As Integer
        Public Property Tipo_Abono As Integer
        Public Property Codigo_Abono As String = ""
        Public Property Classificacao_Economica As String = ""
        Public Property Nome_Abono As String = ""
        ''' <summary>
        ''' Abono_Retroactivo marks the row as a retroactive rubric, and Mes_Retroactivo gives its
        ''' month number.
        ''' </summary>
        Public Property Abono_Retroactivo As Boolean
        Public Property Mes_Retroactivo As Integer
        Public Property Valor_Abono As Double
        Public Property Valor_AntesReducaoSalarial As Double
        Public Property _ValorMultiMoeda As Double

        ''' <summary>
        ''' The empty constructor lets the class be built with object initialisers: strings start
        ''' empty and numbers at zero.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameter order differs from the property order: Classificacao_Economica comes
        ''' before Nome_Abono and Codigo_Abono, so positional callers must follow this signature.
        ''' Valor_AntesReducaoSalarial is not a parameter, so it stays 0 after this constructor.
        ''' </summary>
        Public Sub New(PK_VencimentoAbonos As Integer, FK_Vencimento As Integer, FK_Abono As Integer, Classificacao_Economica As String, Nome_Abono As String, Codigo_Abono As String,
                       Tipo_Abono As Integer, Abono_Retroactivo As Boolean, Mes_Retroactivo As Integer, Valor_Abono As Double, ValorMultiMoeda As Double)
            Me.PK_VencimentoAbonos = PK_VencimentoAbonos : Me.FK_Vencimento = FK_Vencimento : Me.FK_Abono = FK_Abono : Me.Classificacao_Economica = Classificacao_Economica
            Me.Nome_Abono = Nome_Abono : Me.Codigo_Abono = Codigo_Abono : Me.Tipo_Abono = Tipo_Abono : Me.Abono_Retroactivo = Abono_Retroactivo
            Me.Mes_Retroactivo = Mes_Retroactivo : Me.Valor_Abono = Valor_Abono : _ValorMultiMoeda = ValorMultiMoeda
        End Sub

    End Class

End Namespace
