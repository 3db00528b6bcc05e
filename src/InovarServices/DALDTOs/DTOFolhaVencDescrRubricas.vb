Namespace Global.InovarServices.DALDTOs

    ''' <summary>A rubric of a payroll sheet: its value under each activity (190..199, 957, 519) and their total.</summary>
    Public Class DTOFolhaVencDescrRubricas

        ''' <summary>
        ''' This leaves every value at 0, every flag False and the three texts empty.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The activity amounts follow a fixed order: 190, 191, 192, 197, 198, 199, 957, 519, then
        ''' the total. Two Double arguments in the wrong order compile without error and end up in
        ''' the wrong column.
        ''' </summary>
        Public Sub New(PK_FolhaVencDescrRubricas As Integer, FK_Rubrica As Integer, Sigla_Rubrica As String, Descricao_Rubrica As String, Abreviatura_Rubrica As String,
                       Rubrica_Docente As Boolean, Rubrica_Retroactivo As Boolean, Activ190_Valor As Double, Activ191_Valor As Double, Activ192_Valor As Double,
                       Activ197_Valor As Double, Activ198_Valor As Double, Activ199_Valor As Double, Activ957_Valor As Double, Activ519_Valor As Double, Valor_Total As Double)
            ' Me. is required because each parameter has the same name as its property.
            Me.PK_FolhaVencDescrRubricas = PK_FolhaVencDescrRubricas : Me.FK_Rubrica = FK_Rubrica : Me.Sigla_Rubrica = Sigla_Rubrica : Me.Descricao_Rubrica = Descricao_Rubrica
            Me.Abreviatura_Rubrica = Abreviatura_Rubrica : Me.Rubrica_Docente = Rubrica_Docente : Me.Rubrica_Retroactivo = Rubrica_Retroactivo
            Me.Activ190_Valor = Activ190_Valor : Me.Activ191_Valor = Activ191_Valor : Me.Activ192_Valor = Activ192_Valor : Me.Activ197_Valor = Activ197_Valor
            Me.Activ198_Valor = Activ198_Valor : Me.Activ199_Valor = Activ199_Valor : Me.Activ957_Valor = Activ957_Valor : Me.Activ519_Valor = Activ519_Valor : Me.Valor_Total = Valor_Total
        End Sub

        Public Property PK_FolhaVencDescrRubricas As Integer
        Public Property FK_Rubrica As Integer
        Public Property Sigla_Rubrica As String = ""
        Public Property Descricao_Rubrica As String = ""
        Public Property Abreviatura_Rubrica As String = ""
        ''' <summary>
        ''' These two flags are stored as passed. Nothing in this class ties them to the amounts.
        ''' </summary>
        Public Property Rubrica_Docente As Boolean
        Public Property Rubrica_Retroactivo As Boolean
        ''' <summary>
        ''' Each activity's amount has its own property. There are no properties for 193 to 196.
        ''' </summary>
        Public Property Activ190_Valor As Double
        Public Property Activ191_Valor As Double
        Public Property Activ192_Valor As Double
        Public Property Activ197_Valor As Double
        Public Property Activ198_Valor As Double
        Public Property Activ199_Valor As Double
        Public Property Activ957_Valor As Double
        Public Property Activ519_Valor As Double
        ''' <summary>
        ''' The total is stored as given and is never recomputed. For example, with Activ190_Valor
        ''' set to 100, Activ192_Valor set to 50 and Valor_Total set to 150, changing Activ192_Valor
        ''' to 60 still leaves Valor_Total at 150.
        ''' </summary>
        Public Property Valor_Total As Double

    End Class

End Namespace
