Namespace Global.InovarServices.DALDTOs

    ''' <summary>A deduction of the Descontos table: abbreviation, description, type, how its value is given (value or percentage), and the entity it is paid to (address, tax number, account).</summary>
    Public Class DTODescontos

        Public Property PK_Desconto As Integer
        Public Property Desconto As String = ""
        Public Property Abreviatura As String = ""
        Public Property TipoDesconto As Integer
        Public Property Desconta_ValorPerc As String = ""
        Public Property Valor_Descontar As Double
        Public Property Casas_Arredondar As Integer
        Public Property Morada As String = ""
        Public Property Morada2 As String = ""
        Public Property Codigo_Postal As String = ""
        Public Property FK_CodigoPostal As String = ""
        Public Property Email As String = ""
        Public Property NumCF As String = ""
        Public Property NumConta As String = ""
        Public Property _BICSwift As String = ""
        Public Property _ClassifPOC_D As String = ""
        Public Property _ClassifPOC_ND As String = ""
        ''' <summary>The group of an insurer (SEGUROS) or union (SINDICATOS) deduction.</summary>
        Public Property Grupo As String = ""

        Public Sub New()
        End Sub

        ''' <summary>In the order JSegurosSindicatos passes them. The screen's own kind (1 insurer, else union) is not kept: the type says it.</summary>
        Public Sub New(PK As Integer, Abreviatura As String, Desconto As String, NumConta As String, Morada As String, Morada2 As String, FKCodigoPostal As Integer, CodigoPostal As String,
                       TipoEcra As Integer, Grupo As String, NumCF As String, Tipo As Integer, Email As String, ValorPerc As String, Valor As Double, Casas As Integer,
                       POCD As String, POCND As String, BICSwift As String)
            PK_Desconto = PK : Me.Abreviatura = Abreviatura : Me.Desconto = Desconto : Me.NumConta = NumConta : Me.Morada = Morada : Me.Morada2 = Morada2
            FK_CodigoPostal = FKCodigoPostal : Codigo_Postal = CodigoPostal : Me.Grupo = Grupo : Me.NumCF = NumCF : TipoDesconto = Tipo : Me.Email = Email
            Desconta_ValorPerc = ValorPerc : Valor_Descontar = Valor : Casas_Arredondar = Casas : _ClassifPOC_D = POCD : _ClassifPOC_ND = POCND : _BICSwift = BICSwift
        End Sub

    End Class

End Namespace
