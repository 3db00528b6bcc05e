Namespace Global.InovarServices.DALDTOs

    ''' <summary>A garnishment (a PessoalDescontos row of type 9): its process number and the entity it is paid to (name, address, postal code, IBAN, tax number).</summary>
    Public Class DTOPessoalPenhora

        Public Property _NumeroPenhora As String
        Public Property _NomeEntidade As String = ""
        Public Property _MoradaEntidade As String = ""
        Public Property _CP4 As String = ""
        Public Property _CP3 As String = ""
        Public Property _CPLocalidade As String = ""
        Public Property _IBANEntidade As String = ""
        Public Property _NIFEntidade As String = ""

    End Class

End Namespace
