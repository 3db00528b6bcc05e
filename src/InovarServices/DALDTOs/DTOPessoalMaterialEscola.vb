Namespace Global.InovarServices.DALDTOs

    ''' <summary>The Escola Digital kit of a staff record: which kit, when received and returned (dd-MM-yyyy).</summary>
    Public Class DTOPessoalMaterialEscola
        Public Property _PKPessoalMaterialEscola As Integer
        Public Property _FKPessoal As Integer
        Public Property _Observacoes As String = ""
        ''' <summary>
        ''' An Integer, not a Boolean, so values other than 0 and 1 can be stored.
        ''' </summary>
        Public Property _BeneficiaMaterial As Integer
        ''' <summary>
        ''' Both dates are text, "" until set, and are not parsed here, so nothing enforces that the
        ''' kit is received before it is returned.
        ''' </summary>
        Public Property _DataRecebeuMaterial As String = ""
        Public Property _DataEntregouMaterial As String = ""
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The arguments follow declaration order; the underscore prefix on the properties keeps
        ''' them apart from the parameters, so no Me. is needed.
        ''' </summary>
        Public Sub New(PKPessoalMaterialEscola As Integer, FKPessoal As Integer, Observacoes As String, BeneficiaMaterial As Integer, DataRecebeuMaterial As String, DataEntregouMaterial As String)
            _PKPessoalMaterialEscola = PKPessoalMaterialEscola : _FKPessoal = FKPessoal : _Observacoes = Observacoes
            _BeneficiaMaterial = BeneficiaMaterial : _DataRecebeuMaterial = DataRecebeuMaterial : _DataEntregouMaterial = DataEntregouMaterial
        End Sub
    End Class

End Namespace
