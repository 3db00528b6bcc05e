Namespace Global.InovarServices.DALDTOs

    ''' <summary>One deduction line of a salary: its deduction, type and value, with the detail of the ADSE, CGA, IRS and social security calculations.</summary>
    Public Class DTOVencimentoDesconto

        ''' <summary>
        ''' These are the keys of the row, of the salary and of the deduction definition, with the
        ''' deduction type as an Integer.
        ''' </summary>
        Public Property PK_VencimentoDescontos As Integer
        Public Property FK_Vencimento As Integer
        Public Property FK_Desconto As Integer
        Public Property Tipo_Desconto As Integer
        Public Property Nome_Desconto As String = ""
        Public Property Abreviatura_Desconto As String = ""
        Public Property Classificacao_Economica As String = ""
        Public Property Valor_Desconto As Double
        ''' <summary>
        ''' Two IRS rates are kept, one for the month's pay and one for retroactives.
        ''' </summary>
        Public Property TaxaIRS_Vencimento As Double
        Public Property TaxaIRS_Retroactivo As Double
        ''' <summary>
        ''' Each detail starts as an empty list or a new object, so it is Nothing only if a caller
        ''' assigns Nothing.
        ''' </summary>
        Public Property DTO_DescADSE As List(Of DTOVencimentoDescontoADSE) = New List(Of DTOVencimentoDescontoADSE)
        Public Property DTO_DescCGA As List(Of DTOVencimentoDescontoCGA) = New List(Of DTOVencimentoDescontoCGA)
        Public Property DTO_DescIRS As DTOVencimentoDescontoIRS = New DTOVencimentoDescontoIRS
        Public Property DTO_DescIRSSuplementar As DTOVencimentoDescIRSSuplementar = New DTOVencimentoDescIRSSuplementar
        Public Property DTO_DescSS As List(Of DTOVencimentoDescontoSS) = New List(Of DTOVencimentoDescontoSS)
        Public Property _FKPessoalDesconto As Integer
        Public Property _ObservacoesVencDesconto As String = ""
        ''' <summary>
        ''' Next come the incidence, the entity's share and the multi-currency value. Then the PT
        ''' group follows: rate, incidence, deduction and entity share.
        ''' </summary>
        Public Property _ValorIncidenciaDesconto As Double
        Public Property _ValorDescontoDaEntidade As Double
        Public Property _ValorDescontoMultiMoeda As Double
        Public Property _TaxaPT As Double
        Public Property _IncidenciaVBPT As Double
        Public Property _DescontoVBPT As Double
        Public Property _EntidadeVBPT As Double

        ''' <summary>
        ''' The empty constructor relies on the property initialisers, so all details exist and
        ''' strings are empty.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Classificacao_Economica is not a parameter, so it stays empty after this constructor.
        ''' Two incidence arguments are taken, and only one of them is stored.
        ''' </summary>
        Public Sub New(PK_VencimentoDescontos As Integer, FK_Vencimento As Integer, FK_Desconto As Integer, Abreviatura_Desconto As String, Nome_Desconto As String, Tipo_Desconto As Integer,
                       Valor_Desconto As Double, TaxaIRS_Vencimento As Double, TaxaIRS_Retroactivo As Double, ValorIncidencia As Double,
                       DTO_DescADSE As List(Of DTOVencimentoDescontoADSE), DTO_DescCGA As List(Of DTOVencimentoDescontoCGA), DTO_DescIRS As DTOVencimentoDescontoIRS,
                       DTO_DescIRSSuplementar As DTOVencimentoDescIRSSuplementar, DTO_DescSS As List(Of DTOVencimentoDescontoSS),
                       FKPessoalDesconto As Integer, Observacoes As String, ValorIncidenciaDesconto As Double, ValorDescontoDaEntidade As Double, ValorDescontoMultiMoeda As Double,
                       TaxaPT As Double, IncidenciaVBPT As Double, DescontoVBPT As Double, EntidadeVBPT As Double)
            Me.PK_VencimentoDescontos = PK_VencimentoDescontos : Me.FK_Vencimento = FK_Vencimento : Me.FK_Desconto = FK_Desconto
            Me.Abreviatura_Desconto = Abreviatura_Desconto : Me.Nome_Desconto = Nome_Desconto : Me.Tipo_Desconto = Tipo_Desconto
            Me.Valor_Desconto = Valor_Desconto : Me.TaxaIRS_Vencimento = TaxaIRS_Vencimento : Me.TaxaIRS_Retroactivo = TaxaIRS_Retroactivo
            ' A Nothing argument keeps the empty detail made by the initialiser, so these
            ' properties stay non-null. A non-null argument is stored by reference, so later
            ' changes the caller makes to it show here too.
            If DTO_DescADSE IsNot Nothing Then Me.DTO_DescADSE = DTO_DescADSE
            If DTO_DescCGA IsNot Nothing Then Me.DTO_DescCGA = DTO_DescCGA
            If DTO_DescIRS IsNot Nothing Then Me.DTO_DescIRS = DTO_DescIRS
            If DTO_DescIRSSuplementar IsNot Nothing Then Me.DTO_DescIRSSuplementar = DTO_DescIRSSuplementar
            If DTO_DescSS IsNot Nothing Then Me.DTO_DescSS = DTO_DescSS
            _FKPessoalDesconto = FKPessoalDesconto : _ObservacoesVencDesconto = Observacoes
            ' ValorIncidencia is used only when ValorIncidenciaDesconto is zero. For example, 0
            ' and 850 store 850, while 900 and 850 store 900. So a zero incidence is stored only
            ' when both arguments are zero.
            _ValorIncidenciaDesconto = If(ValorIncidenciaDesconto <> 0, ValorIncidenciaDesconto, ValorIncidencia)
            _ValorDescontoDaEntidade = ValorDescontoDaEntidade : _ValorDescontoMultiMoeda = ValorDescontoMultiMoeda
            _TaxaPT = TaxaPT : _IncidenciaVBPT = IncidenciaVBPT : _DescontoVBPT = DescontoVBPT : _EntidadeVBPT = EntidadeVBPT
        End Sub

    End Class

End Namespace
